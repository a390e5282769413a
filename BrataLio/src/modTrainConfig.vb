' Loads the train configuration block from the global gbytMcuFlash byte buffer into the
' frmTrainConfig dialog, checking each field on the way. TrainConfigInitOp is the entry point.
' Only for an on-board radio whose configured ID low byte has one of two high-nibble values does
' it call TrainConfigShowFace to set the captions and then TrainConfigFetchConfig to decode the
' block. Every address is giSETMOMDE_ADDR_START plus CFG_TRAIN_FIR (199) plus a field offset from
' 0 to 54. A stored value that has no matching entry is overwritten in the buffer before it is
' shown, so buffer and form agree afterwards.
Option Strict Off
Option Explicit On
''' <summary>
''' The module keeps no variables of its own. Everything it reads and writes lives in the shared
''' gbytMcuFlash buffer and in the controls of frmTrainConfig, so its procedures depend on that
''' buffer already holding the configuration block.
''' </summary>
Module modTrainConfig
	
'In order to minimize the search time for segments in the TMCS collisions sensor,
'the distance pulse train has been divided into segments. The first 3 test segments
'are speed zones 1-3. This reserves the first 3 test segments and allows them to be
'tested without interruption (because the speed zones can't have gaps). Initially
'all segments in the pulse train are off except the initially active segment. When
'the collision sensor receives a distance pulse associated with a segment that is
'on, the collision sensor can turn the segment off and test the obstacle distance
'(and speed if it is one of the speed zones) associated with the pulse. If the
'collision sensor tests the pulse and the pulse condition is triggered, the pulse
'train turns back on. This allows it to be tested again by the other sensor that
'uses the pulse train (HMI for example). The train only remains off while the
'appropriate alarm/warning is active, thus allowing the same distance pulse to be
'tested repeatedly by the collision sensor. Therefore, originally only the speed
'zones had to be skipped in the pulse train. This allowed the speed zones to be
'tested continuously because the speed zone checks have a higher priority. Now
'that conditions are on-boarded into a SIL4 "centralcon", additional segments can
'be tested continuously, if desired. These segments are configured in the "Train
'Configuration" variables. Each on-boarded conditions is placed into it's own
'segment. For those conditions with interruptabilty set to 0, the segment must
'repeatedly check if the condition has triggered in order to guarantee an immediate
'response when triggered.
Public Const CFG_TRAIN_FIR As Integer = 199
	
''' <summary>
''' Returns True when the dialog was prepared, and also when the radio check skips it. Returns False
''' after any run-time error, which is reported through ShowErr with this procedure's name. Neither
''' called procedure has a handler of its own, so an error raised inside them also lands at ErrExit
''' here.
''' </summary>
Function TrainConfigInitOp() As Boolean
	On Error GoTo ErrExit
	
	' ProgramOptMask_Inc is matched by a ProgramOptMask_Dec on both the normal path and the
	' ErrExit path, so the pair stays balanced whichever way this function leaves.
	Call ProgramOptMask_Inc()
	
	' Only the high nibble of the configured radio ID byte is compared, so bytes such as &H47 and
	' &H42 both reduce to &H40 and behave alike. Any other radio model or ID leaves the form
	' untouched and still returns True.
	If gi_RADIO_MODEL = eRADIO_MODEL.RADIO_ON_BOARD And ((gbytRadioIdLow_Cfg And &HF0s) = eRADIO_ID_LOW.TMCS_460 Or (gbytRadioIdLow_Cfg And &HF0s) = eRADIO_ID_LOW.TMCS_460_DEBUG_SIMULATION) Then 
		Call TrainConfigShowFace()
		Call TrainConfigFetchConfig()
	End If 
	
	Call ProgramOptMask_Dec()
	TrainConfigInitOp = True
	Exit Function
	
' Reached on a run-time error here or in the two procedures called above. The mask is decremented
' before the error is reported, which undoes the increment made at entry.
ErrExit: 
	Call ProgramOptMask_Dec()
	Call ShowErr("modTrainConfig->TrainConfigInitOp")
	TrainConfigInitOp = False
End Function

''' <summary>
''' Decodes the block field by field into the form. Offsets 0 to 7 are four 16-bit numbers for text
''' boxes, and offset 8 packs two 4-bit in-cab indices. Offsets 9 to 16 are single-byte list
''' indices, and 17 and 18 pack 2-bit selectors. Offsets 19 to 54 are six records of six bytes:
''' record r starts at 19 + 6r and holds a tenths nibble pair, a count, a halves nibble pair, a
''' count, a tenths index and a count. Each list is cleared and rebuilt before SelectedIndex is set,
''' so repeated calls do not pile up items.
''' </summary>
Function TrainConfigFetchConfig() As Boolean
Dim l_iAddr As Integer
Dim lint_temp As Integer

	' Matched by ProgramOptMask_Dec just before the function returns.
	Call ProgramOptMask_Inc()

	'TMCS temp speed limit
	l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 0
	' Reads a little-endian 16-bit value, low byte at +0 and high byte at +1. For example, bytes
	' &H2C and &H01 give 44 + 1 * 256 = 300.
	lint_temp = CInt(gbytMcuFlash(l_iAddr + 0)) + CInt(gbytMcuFlash(l_iAddr + 1)) * 256
	' Anything above 9999 cannot fit the four-digit field. Both bytes are then forced to &HFF,
	' which reads back as 65535 and is still above 9999, so the box stays blank on every later
	' call as well.
	If lint_temp > 9999 Then
		gbytMcuFlash(l_iAddr + 0) = &HFFs
		gbytMcuFlash(l_iAddr + 1) = &HFFs
		frmTrainConfig.txtTrainConfig_0.Text = ""
	Else
		' Values 0 to 9999 go to the box through FormatString_Left, with a fill of "0" and a width
		' of 4.
		frmTrainConfig.txtTrainConfig_0.Text = FormatString_Left(CStr(lint_temp), "0", 4)
	End If
	
	'TMCS temp suppress speed limit
	l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 4
	' The boxes do not follow address order. Offset 4 fills box 1, while offset 2, read next,
	' fills box 2. The same 9999 rule applies to both.
	lint_temp = CInt(gbytMcuFlash(l_iAddr + 0)) + CInt(gbytMcuFlash(l_iAddr + 1)) * 256
	If lint_temp > 9999 Then
		gbytMcuFlash(l_iAddr + 0) = &HFFs
		gbytMcuFlash(l_iAddr + 1) = &HFFs
		frmTrainConfig.txtTrainConfig_1.Text = ""
	Else
		frmTrainConfig.txtTrainConfig_1.Text = FormatString_Left(CStr(lint_temp), "0", 4)
	End If
	
	'Temp ato speed limit
	l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 2
	lint_temp = CInt(gbytMcuFlash(l_iAddr + 0)) + CInt(gbytMcuFlash(l_iAddr + 1)) * 256
	If lint_temp > 9999 Then
		gbytMcuFlash(l_iAddr + 0) = &HFFs
		gbytMcuFlash(l_iAddr + 1) = &HFFs
		frmTrainConfig.txtTrainConfig_2.Text = ""
	Else
		frmTrainConfig.txtTrainConfig_2.Text = FormatString_Left(CStr(lint_temp), "0", 4)
	End If

	'Temp suppress ato speed limit
	l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 6
	' Offset 6 fills box 3, completing the four 16-bit fields at offsets 0, 2, 4 and 6.
	lint_temp = CInt(gbytMcuFlash(l_iAddr + 0)) + CInt(gbytMcuFlash(l_iAddr + 1)) * 256
	If lint_temp > 9999 Then
		gbytMcuFlash(l_iAddr + 0) = &HFFs
		gbytMcuFlash(l_iAddr + 1) = &HFFs
		frmTrainConfig.txtTrainConfig_3.Text = ""
	Else
		frmTrainConfig.txtTrainConfig_3.Text = FormatString_Left(CStr(lint_temp), "0", 4)
	End If

	'In cab
	l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 8
    ' Offset 8 holds two indices in one byte. The low nibble selects in cboTrainConfig_4 and the
    ' high nibble in cboTrainConfig_9, each ranging from 0 to 15 before the range checks below.
    Dim l_iInCabMaster As Integer = gbytMcuFlash(l_iAddr + 0) And &HFs
    Dim l_iInCabSlave As Integer = (gbytMcuFlash(l_iAddr + 0) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_4.Items.Clear()
    frmTrainConfig.cboTrainConfig_9.Items.Clear()
    ' Both lists get exactly two entries, the same mstrSoftFace(2598) string suffixed with 1 and
    ' then 2, so the only valid indices are 0 and 1.
    For l_iCount As Integer = 1 To 2
        frmTrainConfig.cboTrainConfig_4.Items.Add(mstrSoftFace(2598) & l_iCount)
        frmTrainConfig.cboTrainConfig_9.Items.Add(mstrSoftFace(2598) & l_iCount)
    Next
    ' An out-of-range low nibble is reset to 0 while the high nibble is kept. For example, &H35
    ' becomes &H30 and the master index is re-read as 0. Without this reset, SelectedIndex would
    ' throw for an index past the list's end.
    If l_iInCabMaster >= frmTrainConfig.cboTrainConfig_4.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = (gbytMcuFlash(l_iAddr + 0) And &HF0s) Or 0
        l_iInCabMaster = gbytMcuFlash(l_iAddr + 0) And &HFs
    End If
    frmTrainConfig.cboTrainConfig_4.SelectedIndex = l_iInCabMaster
    ' This check reads the byte already corrected above, so both fixes combine. The high nibble
    ' defaults to 1, not 0. Continuing the example, &H30 becomes &H10, giving master 0 and slave
    ' 1.
    If l_iInCabSlave >= frmTrainConfig.cboTrainConfig_9.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = (gbytMcuFlash(l_iAddr + 0) And &HFs) Or &H10s
        l_iInCabSlave = (gbytMcuFlash(l_iAddr + 0) And &HF0s) >> 4
    End If
    frmTrainConfig.cboTrainConfig_9.SelectedIndex = l_iInCabSlave

    '
    'SKIP... Only ID=2 has speed zone, since ID=1 is used for distance interval
    '
    frmTrainConfig.cboTrainConfig_5.Items.Clear()
    frmTrainConfig.cboTrainConfig_10.Items.Clear()
    frmTrainConfig.cboTrainConfig_6.Items.Clear()
    frmTrainConfig.cboTrainConfig_11.Items.Clear()
    frmTrainConfig.cboTrainConfig_7.Items.Clear()
    frmTrainConfig.cboTrainConfig_12.Items.Clear()
    frmTrainConfig.cboTrainConfig_8.Items.Clear()
    frmTrainConfig.cboTrainConfig_13.Items.Clear()
    ' Every list in this group starts with the same mstrSoftFace(2616) entry at index 0. A stored
    ' value of 0 selects that entry, and values 1 to 250 select the numbered entries after it.
    frmTrainConfig.cboTrainConfig_5.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_10.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_6.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_11.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_7.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_12.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_8.Items.Add(mstrSoftFace(2616))
    frmTrainConfig.cboTrainConfig_13.Items.Add(mstrSoftFace(2616))
    ' In lists 5, 10, 8 and 13, the entry at index n reads n + 4 followed by mstrSoftFace(2618),
    ' so index 1 shows 5 and index 250 shows 254. In lists 6, 11, 7 and 12, index n shows n
    ' itself. Each list ends up with 251 entries.
    For l_iCount As Integer = 1 To 250
        frmTrainConfig.cboTrainConfig_5.Items.Add((l_iCount + 4) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_10.Items.Add((l_iCount + 4) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_6.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_11.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_7.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_12.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_8.Items.Add((l_iCount + 4) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_13.Items.Add((l_iCount + 4) & " " & mstrSoftFace(2618))
    Next
    ' Offsets 9 and 10 index lists 5 and 10. Any stored value of 251 or more lies past the last
    ' entry, so it is replaced in the buffer before SelectedIndex is set, which would otherwise
    ' throw.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 9
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_5.Items.Count Then
        ' The default of 20 selects the entry showing 24, because the labels in this list run 4
        ' above their index.
        gbytMcuFlash(l_iAddr + 0) = 20
    End If
    frmTrainConfig.cboTrainConfig_5.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 10
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_10.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 20
    End If
    frmTrainConfig.cboTrainConfig_10.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    ' Offsets 15 and 16 feed lists 8 and 13, which are handled after 9 and 10 although they sit
    ' later in the block. Their default of 60 selects the entry showing 64.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 15
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_8.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 60
    End If
    frmTrainConfig.cboTrainConfig_8.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 16
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_13.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 60
    End If
    frmTrainConfig.cboTrainConfig_13.SelectedIndex = gbytMcuFlash(l_iAddr + 0)

    ' Offsets 11 to 14 feed the plain-number lists 6, 11, 7 and 12, in that order. The default of
    ' 6 selects the entry reading 6, because index and label coincide in these lists.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 11
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_6.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 6
    End If
    frmTrainConfig.cboTrainConfig_6.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 12
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_11.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 6
    End If
    frmTrainConfig.cboTrainConfig_11.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 13
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_7.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 6
    End If
    frmTrainConfig.cboTrainConfig_7.SelectedIndex = gbytMcuFlash(l_iAddr + 0)
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 14
    If gbytMcuFlash(l_iAddr + 0) >= frmTrainConfig.cboTrainConfig_12.Items.Count Then
        gbytMcuFlash(l_iAddr + 0) = 6
    End If
    frmTrainConfig.cboTrainConfig_12.SelectedIndex = gbytMcuFlash(l_iAddr + 0)

    '
    'SKIP... Only ID=2 has sbst delay time, since ID=1 is used for distance interval
    '
    '
    'SKIP... Only ID=2 has sbst time lag, since ID=1 is used for distance interval
    '
    '
    'SKIP... Only ID=2 has Sbst time lag, since ID=1 is used for bst time lag
    '
    frmTrainConfig.cboTrainConfig_16.Items.Clear()
    frmTrainConfig.cboTrainConfig_19.Items.Clear()
    frmTrainConfig.cboTrainConfig_23.Items.Clear()
    frmTrainConfig.cboTrainConfig_26.Items.Clear()
    frmTrainConfig.cboTrainConfig_29.Items.Clear()
    frmTrainConfig.cboTrainConfig_33.Items.Clear()
    frmTrainConfig.cboTrainConfig_36.Items.Clear()
    frmTrainConfig.cboTrainConfig_39.Items.Clear()
    frmTrainConfig.cboTrainConfig_43.Items.Clear()
    frmTrainConfig.cboTrainConfig_47.Items.Clear()
    frmTrainConfig.cboTrainConfig_50.Items.Clear()
    frmTrainConfig.cboTrainConfig_54.Items.Clear()
    frmTrainConfig.cboTrainConfig_57.Items.Clear()
    frmTrainConfig.cboTrainConfig_60.Items.Clear()
    frmTrainConfig.cboTrainConfig_64.Items.Clear()
    frmTrainConfig.cboTrainConfig_68.Items.Clear()
    frmTrainConfig.cboTrainConfig_71.Items.Clear()
    frmTrainConfig.cboTrainConfig_75.Items.Clear()
    ' Eighteen lists, one for each count byte at the even offsets 20 to 54, share
    ' mstrSoftFace(2619) as their index 0.
    frmTrainConfig.cboTrainConfig_16.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_19.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_23.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_26.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_29.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_33.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_36.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_39.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_43.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_47.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_50.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_54.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_57.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_60.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_64.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_68.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_71.Items.Add(mstrSoftFace(2619))
    frmTrainConfig.cboTrainConfig_75.Items.Add(mstrSoftFace(2619))
    ' Adds 1 to 250 as plain text, so each of the eighteen lists has 251 entries and each index
    ' equals the number shown.
    For l_iCount As Integer = 1 To 250
        frmTrainConfig.cboTrainConfig_16.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_19.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_23.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_26.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_29.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_33.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_36.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_39.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_43.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_47.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_50.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_54.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_57.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_60.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_64.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_68.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_71.Items.Add(CStr(l_iCount))
        frmTrainConfig.cboTrainConfig_75.Items.Add(CStr(l_iCount))
    Next
    ' Validates the eighteen count bytes in six passes with a stride of 6, checking +0, +2 and +4
    ' in each pass: offsets 20, 22 and 24, then 26, 28 and 30, and so on up to 50, 52 and 54.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 20
    For l_iCount As Integer = 0 To 5
        ' A value above 250 has no entry in a 251-item list, so it becomes 10, which selects the
        ' entry reading 10.
        If gbytMcuFlash(l_iAddr + 0) > 250 Then
            gbytMcuFlash(l_iAddr + 0) = 10
        End If
        If gbytMcuFlash(l_iAddr + 2) > 250 Then
            gbytMcuFlash(l_iAddr + 2) = 10
        End If
        If gbytMcuFlash(l_iAddr + 4) > 250 Then
            gbytMcuFlash(l_iAddr + 4) = 10
        End If

        l_iAddr += 6
    Next
    ' l_iAddr is reset to the block base so the absolute offsets below apply. The validation loops
    ' move it, which is why it is reset again before each group of reads.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 0
    frmTrainConfig.cboTrainConfig_16.SelectedIndex = gbytMcuFlash(l_iAddr + 20)
    frmTrainConfig.cboTrainConfig_19.SelectedIndex = gbytMcuFlash(l_iAddr + 22)
    frmTrainConfig.cboTrainConfig_23.SelectedIndex = gbytMcuFlash(l_iAddr + 24)
    frmTrainConfig.cboTrainConfig_26.SelectedIndex = gbytMcuFlash(l_iAddr + 26)
    frmTrainConfig.cboTrainConfig_29.SelectedIndex = gbytMcuFlash(l_iAddr + 28)
    frmTrainConfig.cboTrainConfig_33.SelectedIndex = gbytMcuFlash(l_iAddr + 30)
    frmTrainConfig.cboTrainConfig_36.SelectedIndex = gbytMcuFlash(l_iAddr + 32)
    frmTrainConfig.cboTrainConfig_39.SelectedIndex = gbytMcuFlash(l_iAddr + 34)
    frmTrainConfig.cboTrainConfig_43.SelectedIndex = gbytMcuFlash(l_iAddr + 36)
    frmTrainConfig.cboTrainConfig_47.SelectedIndex = gbytMcuFlash(l_iAddr + 38)
    frmTrainConfig.cboTrainConfig_50.SelectedIndex = gbytMcuFlash(l_iAddr + 40)
    frmTrainConfig.cboTrainConfig_54.SelectedIndex = gbytMcuFlash(l_iAddr + 42)
    frmTrainConfig.cboTrainConfig_57.SelectedIndex = gbytMcuFlash(l_iAddr + 44)
    frmTrainConfig.cboTrainConfig_60.SelectedIndex = gbytMcuFlash(l_iAddr + 46)
    frmTrainConfig.cboTrainConfig_64.SelectedIndex = gbytMcuFlash(l_iAddr + 48)
    frmTrainConfig.cboTrainConfig_68.SelectedIndex = gbytMcuFlash(l_iAddr + 50)
    frmTrainConfig.cboTrainConfig_71.SelectedIndex = gbytMcuFlash(l_iAddr + 52)
    frmTrainConfig.cboTrainConfig_75.SelectedIndex = gbytMcuFlash(l_iAddr + 54)
    frmTrainConfig.cboTrainConfig_22.Items.Clear()
    frmTrainConfig.cboTrainConfig_32.Items.Clear()
    frmTrainConfig.cboTrainConfig_42.Items.Clear()
    frmTrainConfig.cboTrainConfig_53.Items.Clear()
    frmTrainConfig.cboTrainConfig_63.Items.Clear()
    frmTrainConfig.cboTrainConfig_74.Items.Clear()
    For l_iCount As Integer = 1 To 250
        ' These six lists have no leading special entry. Index i shows (i + 1) / 10 computed as a
        ' Double, so index 0 reads 0.1, index 9 reads 1 and index 249 reads 25, for 250 entries in
        ' all.
        frmTrainConfig.cboTrainConfig_22.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_32.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_42.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_53.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_63.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_74.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
    Next
    ' Offsets 23, 29, 35, 41, 47 and 53, the fifth byte of each six-byte record, feed these six
    ' lists.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 23
    For l_iCount As Integer = 0 To 5
        ' With only 250 entries the valid range is 0 to 249, hence >= 250 here rather than the >
        ' 250 used for the count bytes. The default of 10 shows 1.1.
        If gbytMcuFlash(l_iAddr + 0) >= 250 Then
            gbytMcuFlash(l_iAddr + 0) = 10
        End If
        l_iAddr += 6
    Next
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 0
    frmTrainConfig.cboTrainConfig_22.SelectedIndex = gbytMcuFlash(l_iAddr + 23)
    frmTrainConfig.cboTrainConfig_32.SelectedIndex = gbytMcuFlash(l_iAddr + 29)
    frmTrainConfig.cboTrainConfig_42.SelectedIndex = gbytMcuFlash(l_iAddr + 35)
    frmTrainConfig.cboTrainConfig_53.SelectedIndex = gbytMcuFlash(l_iAddr + 41)
    frmTrainConfig.cboTrainConfig_63.SelectedIndex = gbytMcuFlash(l_iAddr + 47)
    frmTrainConfig.cboTrainConfig_74.SelectedIndex = gbytMcuFlash(l_iAddr + 53)
    '
    'SKIP... Only ID=2 has ts1 and ts3, since ID=1 is used for srbt confirm warn time
    '
    frmTrainConfig.cboTrainConfig_14.Items.Clear()
    frmTrainConfig.cboTrainConfig_15.Items.Clear()
    frmTrainConfig.cboTrainConfig_17.Items.Clear()
    frmTrainConfig.cboTrainConfig_18.Items.Clear()
    frmTrainConfig.cboTrainConfig_24.Items.Clear()
    frmTrainConfig.cboTrainConfig_25.Items.Clear()
    frmTrainConfig.cboTrainConfig_27.Items.Clear()
    frmTrainConfig.cboTrainConfig_28.Items.Clear()
    frmTrainConfig.cboTrainConfig_34.Items.Clear()
    frmTrainConfig.cboTrainConfig_35.Items.Clear()
    frmTrainConfig.cboTrainConfig_37.Items.Clear()
    frmTrainConfig.cboTrainConfig_38.Items.Clear()
    frmTrainConfig.cboTrainConfig_45.Items.Clear()
    frmTrainConfig.cboTrainConfig_46.Items.Clear()
    frmTrainConfig.cboTrainConfig_48.Items.Clear()
    frmTrainConfig.cboTrainConfig_49.Items.Clear()
    frmTrainConfig.cboTrainConfig_55.Items.Clear()
    frmTrainConfig.cboTrainConfig_56.Items.Clear()
    frmTrainConfig.cboTrainConfig_58.Items.Clear()
    frmTrainConfig.cboTrainConfig_59.Items.Clear()
    frmTrainConfig.cboTrainConfig_66.Items.Clear()
    frmTrainConfig.cboTrainConfig_67.Items.Clear()
    frmTrainConfig.cboTrainConfig_69.Items.Clear()
    frmTrainConfig.cboTrainConfig_70.Items.Clear()
    ' Twenty-four lists get 16 entries each, alternating between pairs of tenths lists and pairs
    ' of halves lists. In a tenths list, index i shows (i + 1) / 10, from 0.1 to 1.6; in a halves
    ' list it shows (i + 1) / 2, from 0.5 to 8. A nibble is always 0 to 15, so every stored index
    ' fits and no range correction is needed.
    For l_iCount As Integer = 1 To 16
        frmTrainConfig.cboTrainConfig_14.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_15.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_17.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_18.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_24.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_25.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_27.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_28.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_34.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_35.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_37.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_38.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_45.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_46.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_48.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_49.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_55.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_56.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_58.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_59.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_66.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_67.Items.Add((l_iCount / 10) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_69.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
        frmTrainConfig.cboTrainConfig_70.Items.Add((l_iCount / 2) & " " & mstrSoftFace(2618))
    Next
    ' The odd offsets 19, 25, 31, 37, 43 and 49 feed the tenths pairs, and 21, 27, 33, 39, 45 and
    ' 51 feed the halves pairs. In each byte, the low nibble drives the first list of the pair and
    ' the high nibble the second.
    l_iAddr = giSETMOMDE_ADDR_START + CFG_TRAIN_FIR + 0
    ' For example, &H3A at offset 19 gives a low nibble of 10, showing 1.1 in list 14, and a high
    ' nibble of 3, showing 0.4 in list 15.
    frmTrainConfig.cboTrainConfig_14.SelectedIndex = gbytMcuFlash(l_iAddr + 19) And &HFs
    frmTrainConfig.cboTrainConfig_15.SelectedIndex = (gbytMcuFlash(l_iAddr + 19) And &HF0s) >> 4
    ' For the halves lists, &H07 at offset 21 gives index 7, showing 4, in list 17, and index 0,
    ' showing 0.5, in list 18.
    frmTrainConfig.cboTrainConfig_17.SelectedIndex = gbytMcuFlash(l_iAddr + 21) And &HFs
    frmTrainConfig.cboTrainConfig_18.SelectedIndex = (gbytMcuFlash(l_iAddr + 21) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_24.SelectedIndex = gbytMcuFlash(l_iAddr + 25) And &HFs
    frmTrainConfig.cboTrainConfig_25.SelectedIndex = (gbytMcuFlash(l_iAddr + 25) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_27.SelectedIndex = gbytMcuFlash(l_iAddr + 27) And &HFs
    frmTrainConfig.cboTrainConfig_28.SelectedIndex = (gbytMcuFlash(l_iAddr + 27) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_34.SelectedIndex = gbytMcuFlash(l_iAddr + 31) And &HFs
    frmTrainConfig.cboTrainConfig_35.SelectedIndex = (gbytMcuFlash(l_iAddr + 31) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_37.SelectedIndex = gbytMcuFlash(l_iAddr + 33) And &HFs
    frmTrainConfig.cboTrainConfig_38.SelectedIndex = (gbytMcuFlash(l_iAddr + 33) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_45.SelectedIndex = gbytMcuFlash(l_iAddr + 37) And &HFs
    frmTrainConfig.cboTrainConfig_46.SelectedIndex = (gbytMcuFlash(l_iAddr + 37) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_48.SelectedIndex = gbytMcuFlash(l_iAddr + 39) And &HFs
    frmTrainConfig.cboTrainConfig_49.SelectedIndex = (gbytMcuFlash(l_iAddr + 39) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_55.SelectedIndex = gbytMcuFlash(l_iAddr + 43) And &HFs
    frmTrainConfig.cboTrainConfig_56.SelectedIndex = (gbytMcuFlash(l_iAddr + 43) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_58.SelectedIndex = gbytMcuFlash(l_iAddr + 45) And &HFs
    frmTrainConfig.cboTrainConfig_59.SelectedIndex = (gbytMcuFlash(l_iAddr + 45) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_66.SelectedIndex = gbytMcuFlash(l_iAddr + 49) And &HFs
    frmTrainConfig.cboTrainConfig_67.SelectedIndex = (gbytMcuFlash(l_iAddr + 49) And &HF0s) >> 4
    frmTrainConfig.cboTrainConfig_69.SelectedIndex = gbytMcuFlash(l_iAddr + 51) And &HFs
    frmTrainConfig.cboTrainConfig_70.SelectedIndex = (gbytMcuFlash(l_iAddr + 51) And &HF0s) >> 4
    '
    'SKIP... Only ID=2 has Ts2,4 since ID=1 is used for Srelease Npc
    '
    '
    'SKIP... Only ID=2 has Tsi since ID=1 is used for Srelease Npc
    '
    '
    'SKIP... Only ID=2 has steps since ID=1 is used for Srelease Npc
    '
    '
    'SKIP... Only ID=2 has Tsspt since ID=1 is used for Srelease Npc
    '
    '
    'SKIP... Only ID=2 has windows size if, since ID=1 is used for Srelease Npc
    '
    frmTrainConfig.cboTrainConfig_20.Items.Clear()
    frmTrainConfig.cboTrainConfig_30.Items.Clear()
    frmTrainConfig.cboTrainConfig_40.Items.Clear()
    frmTrainConfig.cboTrainConfig_51.Items.Clear()
    frmTrainConfig.cboTrainConfig_61.Items.Clear()
    frmTrainConfig.cboTrainConfig_72.Items.Clear()
    ' The four entries come from the consecutive mstrSoftFace slots 2619 to 2622, so every 2-bit
    ' value from 0 to 3 has an entry. Index 0 shows the same string as index 0 of the count lists.
    For l_iCount As Integer = 0 To 3
        frmTrainConfig.cboTrainConfig_20.Items.Add(mstrSoftFace(2619 + l_iCount))
        frmTrainConfig.cboTrainConfig_30.Items.Add(mstrSoftFace(2619 + l_iCount))
        frmTrainConfig.cboTrainConfig_40.Items.Add(mstrSoftFace(2619 + l_iCount))
        frmTrainConfig.cboTrainConfig_51.Items.Add(mstrSoftFace(2619 + l_iCount))
        frmTrainConfig.cboTrainConfig_61.Items.Add(mstrSoftFace(2619 + l_iCount))
        frmTrainConfig.cboTrainConfig_72.Items.Add(mstrSoftFace(2619 + l_iCount))
    Next
    ' l_iAddr is still the block base here. Offset 17 supplies two 2-bit fields (bits 0-1 and
    ' 2-3), and offset 18 supplies four (bits 0-1, 2-3, 4-5 and 6-7). Because >> binds tighter
    ' than And in Visual Basic, each line masks, shifts and masks again. For example, &HE4 at
    ' offset 18 yields 0, 1, 2 and 3 for lists 40, 51, 61 and 72.
    frmTrainConfig.cboTrainConfig_20.SelectedIndex = (gbytMcuFlash(l_iAddr + 17) And &H3s) >> 0 And &H3s
    frmTrainConfig.cboTrainConfig_30.SelectedIndex = (gbytMcuFlash(l_iAddr + 17) And &HCs) >> 2 And &H3s
    frmTrainConfig.cboTrainConfig_40.SelectedIndex = (gbytMcuFlash(l_iAddr + 18) And &H3s) >> 0 And &H3s
    frmTrainConfig.cboTrainConfig_51.SelectedIndex = (gbytMcuFlash(l_iAddr + 18) And &HCs) >> 2 And &H3s
    frmTrainConfig.cboTrainConfig_61.SelectedIndex = (gbytMcuFlash(l_iAddr + 18) And &H30s) >> 4 And &H3s
    frmTrainConfig.cboTrainConfig_72.SelectedIndex = (gbytMcuFlash(l_iAddr + 18) And &HC0s) >> 6 And &H3s
    
    ' Releases the mask taken at entry and reports success; no path in this function returns
    ' False.
    Call ProgramOptMask_Dec()
    TrainConfigFetchConfig = True
End Function

''' <summary>
''' Fills the captions of the form, its tab pages, group boxes, check boxes and labels with strings
''' from mstrSoftFace, often joining two entries into one caption. It changes no list contents or
''' selections and reads nothing from gbytMcuFlash, so it does not depend on the decoded
''' configuration.
''' </summary>
Function TrainConfigShowFace() As Boolean
    frmTrainConfig.Text = mstrSoftFace(797)
    ' Tab captions are addressed by position in each tab control's Controls collection, so
    ' reordering the pages changes which caption each page receives.
    frmTrainConfig.tcTrainConfig_0.Controls(0).Text = mstrSoftFace(2594)
    frmTrainConfig.tcTrainConfig_0.Controls(1).Text = mstrSoftFace(2595)
    ' 2590 and 2591 are each joined with 2596 and with 2597, giving the four combinations across
    ' the four pages of tcTrainConfig_1.
    frmTrainConfig.tcTrainConfig_1.Controls(0).Text = mstrSoftFace(2590) & mstrSoftFace(2596)
    frmTrainConfig.tcTrainConfig_1.Controls(1).Text = mstrSoftFace(2591) & mstrSoftFace(2596)
    frmTrainConfig.tcTrainConfig_1.Controls(2).Text = mstrSoftFace(2590) & mstrSoftFace(2597)
    frmTrainConfig.tcTrainConfig_1.Controls(3).Text = mstrSoftFace(2591) & mstrSoftFace(2597)
    ' Group boxes 0 to 5 form two sets of three. One set is headed by 2590 and the other by 2591,
    ' and in each set the next two boxes join 2592 or 2593 with 2599.
    frmTrainConfig.grbTrainConfig_0.Text = mstrSoftFace(2590)
    frmTrainConfig.grbTrainConfig_1.Text = mstrSoftFace(2592) & mstrSoftFace(2599)
    frmTrainConfig.grbTrainConfig_2.Text = mstrSoftFace(2593) & mstrSoftFace(2599)
    frmTrainConfig.grbTrainConfig_3.Text = mstrSoftFace(2591)
    frmTrainConfig.grbTrainConfig_4.Text = mstrSoftFace(2592) & mstrSoftFace(2599)
    frmTrainConfig.grbTrainConfig_5.Text = mstrSoftFace(2593) & mstrSoftFace(2599)
    ' From group box 6 onward, the captions repeat in blocks of four: 2605, 2607, 2608 and 2609.
    ' In the blocks starting at boxes 14, 18, 22 and 26, the first caption gains a 2615 or 2616
    ' prefix, alternating between the two.
    frmTrainConfig.grbTrainConfig_6.Text = mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_7.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_8.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_9.Text = mstrSoftFace(2609)
    frmTrainConfig.grbTrainConfig_10.Text = mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_11.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_12.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_13.Text = mstrSoftFace(2609)
    frmTrainConfig.grbTrainConfig_14.Text = mstrSoftFace(2615) & mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_15.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_16.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_17.Text = mstrSoftFace(2609)
    frmTrainConfig.grbTrainConfig_18.Text = mstrSoftFace(2616) & mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_19.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_20.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_21.Text = mstrSoftFace(2609)
    frmTrainConfig.grbTrainConfig_22.Text = mstrSoftFace(2615) & mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_23.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_24.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_25.Text = mstrSoftFace(2609)
    frmTrainConfig.grbTrainConfig_26.Text = mstrSoftFace(2616) & mstrSoftFace(2605)
    frmTrainConfig.grbTrainConfig_27.Text = mstrSoftFace(2607)
    frmTrainConfig.grbTrainConfig_28.Text = mstrSoftFace(2608)
    frmTrainConfig.grbTrainConfig_29.Text = mstrSoftFace(2609)
    ' The check box captions share a 2606 prefix followed by 2607, 2608 and 2609 in turn. The
    ' cycle runs in the order the boxes are listed, so chkTrainConfig_10 continues it with 2609
    ' after chkTrainConfig_7.
    frmTrainConfig.chkTrainConfig_0.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_1.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_2.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    frmTrainConfig.chkTrainConfig_3.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_4.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_5.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    frmTrainConfig.chkTrainConfig_6.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_7.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_10.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    frmTrainConfig.chkTrainConfig_11.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_12.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_13.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    frmTrainConfig.chkTrainConfig_14.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_15.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_16.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    frmTrainConfig.chkTrainConfig_17.Text = mstrSoftFace(2606) & mstrSoftFace(2607)
    frmTrainConfig.chkTrainConfig_20.Text = mstrSoftFace(2606) & mstrSoftFace(2608)
    frmTrainConfig.chkTrainConfig_21.Text = mstrSoftFace(2606) & mstrSoftFace(2609)
    ' Labels 0 to 3 pair 2590 or 2591 with 2592 or 2593, mirroring the group box sets above.
    ' Labels 4 to 8 and labels 9 to 13 are two identical runs.
    frmTrainConfig.lblTrainConfig_0.Text = mstrSoftFace(2590) & mstrSoftFace(2592)
    frmTrainConfig.lblTrainConfig_1.Text = mstrSoftFace(2590) & mstrSoftFace(2593)
    frmTrainConfig.lblTrainConfig_2.Text = mstrSoftFace(2591) & mstrSoftFace(2592)
    frmTrainConfig.lblTrainConfig_3.Text = mstrSoftFace(2591) & mstrSoftFace(2593)
    frmTrainConfig.lblTrainConfig_4.Text = mstrSoftFace(2600) & mstrSoftFace(2598)
    frmTrainConfig.lblTrainConfig_5.Text = mstrSoftFace(2601)
    frmTrainConfig.lblTrainConfig_6.Text = mstrSoftFace(2602)
    frmTrainConfig.lblTrainConfig_7.Text = mstrSoftFace(2603)
    frmTrainConfig.lblTrainConfig_8.Text = mstrSoftFace(2604)
    frmTrainConfig.lblTrainConfig_9.Text = mstrSoftFace(2600) & mstrSoftFace(2598)
    frmTrainConfig.lblTrainConfig_10.Text = mstrSoftFace(2601)
    frmTrainConfig.lblTrainConfig_11.Text = mstrSoftFace(2602)
    frmTrainConfig.lblTrainConfig_12.Text = mstrSoftFace(2603)
    frmTrainConfig.lblTrainConfig_13.Text = mstrSoftFace(2604)
    ' From label 14 onward, the captions repeat in six runs of nine labels. The label numbers
    ' coincide with the list numbers used in TrainConfigFetchConfig, for example label 14 and list
    ' 14, and label 22 and list 22.
    frmTrainConfig.lblTrainConfig_14.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_15.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_16.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_17.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_18.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_19.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_20.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_22.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_23.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_24.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_25.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_26.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_27.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_28.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_29.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_30.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_32.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_33.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_34.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_35.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_36.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_37.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_38.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_39.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_40.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_42.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_43.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_45.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_46.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_47.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_48.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_49.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_50.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_51.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_53.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_54.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_55.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_56.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_57.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_58.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_59.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_60.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_61.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_63.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_64.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_66.Text = mstrSoftFace(2611) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_67.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_68.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_69.Text = mstrSoftFace(2608) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_70.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_71.Text = mstrSoftFace(2613)
    frmTrainConfig.lblTrainConfig_72.Text = mstrSoftFace(2609) & mstrSoftFace(2614)
    frmTrainConfig.lblTrainConfig_74.Text = mstrSoftFace(2612) & mstrSoftFace(2610)
    frmTrainConfig.lblTrainConfig_75.Text = mstrSoftFace(2613)

    ' Always returns True. A failure while setting a caption raises a run-time error instead of
    ' returning False.
    TrainConfigShowFace = True
End Function
End Module
