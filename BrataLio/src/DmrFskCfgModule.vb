' Backs the frmDmrFskCfg dialog by moving settings and the group and user name tables between the
' gbytMcuFlash byte image and the form's controls, repairing out-of-range bytes as they are read.
' InitializeDialog fixes the call order: DetectMemoryLayout picks the table offsets and user
' limit, PopulateStaticControls fills captions and combo items, the two Setup grid methods size
' the grids, LoadControlValues fills the scalar controls, and the two Load grid methods fill the
' grids and then rebuild the selection combos through BuildGroupList and BuildUserList. Bit 0x40
' of the byte at ConfigBaseOffset + 230 switches between an in-table user list with one-byte
' indexes and an extended list, addressed from the ini file, with two-byte indexes.
' ApplyNoShowOption may force that bit, so it runs before each read of it. Option Compare Text
' makes every string comparison here, Select Case included, case-insensitive.
Option Compare Text

Module DmrFskCfgModule
    ''' <summary>
    ''' Start of the configuration window in gbytMcuFlash; with ConfigEndOffset at 0x84FFF the
    ''' window spans 0x1000 bytes. Every scalar setting here is addressed as ConfigBaseOffset plus a
    ''' byte offset, e.g. +230 for the bit 0x40 switch and +768 for the current user name.
    ''' </summary>
    Friend ConfigBaseOffset As Integer = &H84000
    Friend ConfigEndOffset As Integer = &H85000 - 1
    ''' <summary>
    ''' These four values are set only by DetectMemoryLayout and are relative to
    ''' giADDR_FIR_GRP_USER_NAME; names sit in 16-byte slots, of which 12 bytes are read and written
    ''' as text.
    ''' </summary>
    Public GroupNameOffset As Integer
    Public UserNameOffset As Integer
    ''' <summary>
    ''' Row count of the user grid and loop bound of every user scan: 48 for layout 1, otherwise 200
    ''' or 2048 depending on bit 0x40.
    ''' </summary>
    Public UserEntryLimit As Integer
    ''' <summary>
    ''' Offset of the user count byte; the one-byte slot numbers of named users follow it directly.
    ''' </summary>
    Public UserIndexOffset As Integer
    ''' <summary>
    ''' The 2048 names of the extended user list (16 bytes each) and, from the byte after the last,
    ''' its index: [DMR_ExtSet] DmrFskCfg_UserName_FirAddr / _LastAddr.
    ''' </summary>
    Public UserNameExtFirAddr As Integer
    ''' <summary>
    ''' BuildUserList stores two bytes per named user from UserNameExtLastAddr + 1, low byte first;
    ''' both addresses come from the ini file through DetectMemoryLayout.
    ''' </summary>
    Public UserNameExtLastAddr As Integer

    ''' <summary>
    ''' Must run before SetupUserNameGrid, whose row count is UserEntryLimit. Layout 1 is chosen
    ''' only when gstrMcuSort is LYCG003 and StartupMessage is not LCMLCD. Returns True even when an
    ''' ini address is rejected, and False only when a runtime error reaches ErrHandle.
    ''' </summary>
    Public Function DetectMemoryLayout() As Boolean
        On Error GoTo ErrHandle
        Dim layoutType As Integer
        If gstrMcuSort = "LYCG003" Then
            layoutType = 1
            If StartupMessage = "LCMLCD" Then
                layoutType = 2
            End If
        Else
            layoutType = 2
        End If

        ' Layout 1 packs the tables back to back: the count byte at 0 and 11 slot bytes at 1..11
        ' end just before the group names at 12. The 11 names of 16 bytes end at 12 + 176 = 188,
        ' where the user count and 48 slot bytes fill 188..236, just before user names at 237.
        If layoutType = 1 Then
            GroupNameOffset = 12
            UserNameOffset = 237
            UserEntryLimit = 48
            UserIndexOffset = 188
        Else
            ' Layout 2 spaces the tables out: 11 group names fill 0x20..0xCF, the user count and
            ' up to 200 slot bytes fit in 0x200..0x2C8, and user names start at 0x300.
            GroupNameOffset = &H20
            UserNameOffset = &H300
            ' Runs first so that a forced NoShow setting decides bit 0x40 before the limit is
            ' taken from it.
            ApplyNoShowOption()
            If gbytMcuFlash(ConfigBaseOffset + 230) And &H40 Then
                UserEntryLimit = 2048
            Else
                UserEntryLimit = 200
            End If
            UserIndexOffset = &H200
        End If

        ' A missing or malformed key is reported and keeps the previous address.
        Dim strAddr As String
        strAddr = ReadIni("DMR_ExtSet", "DmrFskCfg_UserName_FirAddr")
        ' Only an 8-character value is parsed, with MCU_FLASH_CNT - 1 given to TryParseHex as the
        ' bound; OrElse skips parsing when the length is wrong.
        If Len(strAddr) <> 8 OrElse TryParseHex(strAddr, UserNameExtFirAddr, MCU_FLASH_CNT - 1) = False Then
            MsgBox("Occour Error: DMR_ExtSet DmrFskCfg_UserName_FirAddr")
        End If
        strAddr = ReadIni("DMR_ExtSet", "DmrFskCfg_UserName_LastAddr")
        If Len(strAddr) <> 8 OrElse TryParseHex(strAddr, UserNameExtLastAddr, MCU_FLASH_CNT - 1) = False Then
            MsgBox("Occour Error: DMR_ExtSet DmrFskCfg_UserName_LastAddr")
        End If
        Return True
ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_CfgPara  261001_110759")
        Return False
    End Function

    ''' <summary>
    ''' The order matters: the layout comes before the grids because of the row counts.
    ''' PopulateStaticControls comes before LoadControlValues because a combo must hold items before
    ''' SelectedIndex is set, or setting it throws. LoadControlValues comes before the grid loads
    ''' because BuildUserList reads txtDmrFskCfg_0 and BuildGroupList reads cboDmrFskCfg_0 to pick
    ''' the current entry.
    ''' </summary>
    Public Function InitializeDialog() As Boolean
        On Error GoTo ErrHandle
        ProgramOptMask_Inc()
        FrmDisableOnOpOtherForm(frmDmrFskCfg)
        ' Layout stays suspended while up to 2048 grid rows are added, and it is resumed on both
        ' exit paths.
        frmDmrFskCfg.SuspendLayout()
        DetectMemoryLayout()
        PopulateStaticControls()
        SetupGroupNameGrid()
        SetupUserNameGrid()
        LoadControlValues()
        LoadGroupNamesToGrid()
        LoadUserNamesToGrid()
        frmDmrFskCfg.ResumeLayout(True)
        ApplyFormScale(frmDmrFskCfg, 3)
        FrmEnableOnOpOtherForm(frmDmrFskCfg)
        ProgramOptMask_Dec()
        Return True
ErrHandle:
        ' The error path repeats the tail steps so the form is still resumed, scaled and
        ' re-enabled, and ProgramOptMask_Dec still pairs with the earlier ProgramOptMask_Inc.
        frmDmrFskCfg.ResumeLayout(True)
        ApplyFormScale(frmDmrFskCfg, 3)
        FrmEnableOnOpOtherForm(frmDmrFskCfg)
        ProgramOptMask_Dec()
        ShowErr("modDmrFskCfg->DmrFskCfgInitOp  261001_110800")
        Return False
    End Function

    ''' <summary>
    ''' Every out-of-range byte is rewritten to a default before it is shown, so the image and the
    ''' form agree. There is no handler here, so an error is caught by the caller's On Error
    ''' handler, as in InitializeDialog.
    ''' </summary>
    Public Function LoadControlValues() As Boolean
        Dim value As Byte
        ProgramOptMask_Inc()
        ApplyNoShowOption()
        ' In extended mode the ID is a 16-bit value, with byte 96 low and byte 97 high. Capping
        ' byte 97 at 7 keeps the ID at or below 7 * 256 + 255 = 2047, and byte 98 is unused and
        ' zeroed.
        If gbytMcuFlash(ConfigBaseOffset + 230) And &H40 Then
            If gbytMcuFlash(ConfigBaseOffset + 97) > 7 Then
                gbytMcuFlash(ConfigBaseOffset + 97) = 0
            End If
            gbytMcuFlash(ConfigBaseOffset + 98) = 0
            ' Example: byte 96 = 0x2C and byte 97 = 1 give 44 + 256 = 300, formatted through
            ' FormatString_Left with "0" and 4, the width of the ID prefix that BuildUserList
            ' matches.
            frmDmrFskCfg.txtDmrFskCfg_0.Text = FormatString_Left(CStr(gbytMcuFlash(ConfigBaseOffset + 96) + _
                                                                           gbytMcuFlash(ConfigBaseOffset + 97) * 256), _
                                                                           "0", 4)
        Else
            ' Otherwise bytes 96..98 are three decimal digits, each reset to 0 if above 9; the
            ' digits 1, 2 and 3 display as 123.
            If gbytMcuFlash(ConfigBaseOffset + 96) > 9 Then
                gbytMcuFlash(ConfigBaseOffset + 96) = 0
            End If
            If gbytMcuFlash(ConfigBaseOffset + 97) > 9 Then
                gbytMcuFlash(ConfigBaseOffset + 97) = 0
            End If
            If gbytMcuFlash(ConfigBaseOffset + 98) > 9 Then
                gbytMcuFlash(ConfigBaseOffset + 98) = 0
            End If
            frmDmrFskCfg.txtDmrFskCfg_0.Text = CStr(gbytMcuFlash(ConfigBaseOffset + 96)) & CStr(gbytMcuFlash(ConfigBaseOffset + 97)) & CStr(gbytMcuFlash(ConfigBaseOffset + 98))
        End If

        ' Bytes 92 and 93 each hold two BCD digits. A nibble above 9 is cleared on its own, so
        ' 0x3A becomes 0x30 and 0xA5 becomes 0x05.
        value = gbytMcuFlash(ConfigBaseOffset + 92)
        If (value And &HF) > 9 Then
            value = value And (Not &HF)
        End If
        If ((value >> 4) And &HF) > 9 Then
            value = value And (Not &HF0)
        End If
        gbytMcuFlash(ConfigBaseOffset + 92) = value
        value = gbytMcuFlash(ConfigBaseOffset + 93)
        If (value And &HF) > 9 Then
            value = value And (Not &HF)
        End If
        If ((value >> 4) And &HF) > 9 Then
            value = value And (Not &HF0)
        End If
        gbytMcuFlash(ConfigBaseOffset + 93) = value
        ' Shown high byte first, each Hex result padded to two characters: byte 93 = 0x12 and byte
        ' 92 = 0x05 give 1205.
        frmDmrFskCfg.txtDmrFskCfg_1.Text = FormatString_Left(Hex(gbytMcuFlash(ConfigBaseOffset + 93)), "0", 2) & FormatString_Left(Hex(gbytMcuFlash(ConfigBaseOffset + 92)), "0", 2)

        ' The current user name lives at ConfigBaseOffset + 768; BuildUserList and
        ' LoadUserNamesToGrid write the selected name back there.
        frmDmrFskCfg.txtDmrFskCfg_2.Text = DatToShowInfo(ConfigBaseOffset + 768, 12)
        ' Valid values 0..10 match the 11 items PopulateStaticControls puts in cboDmrFskCfg_0, and
        ' the value is mirrored into byte 104.
        If gbytMcuFlash(ConfigBaseOffset + 99) > 10 Then
            gbytMcuFlash(ConfigBaseOffset + 99) = 0
        End If
        frmDmrFskCfg.cboDmrFskCfg_0.SelectedIndex = gbytMcuFlash(ConfigBaseOffset + 99)
        gbytMcuFlash(ConfigBaseOffset + 104) = gbytMcuFlash(ConfigBaseOffset + 99)
        ' Bytes 100..102 hold 1..250 and select item value - 1 in a list whose item i reads (i +
        ' 1) / 10. So 0, or anything above 250, becomes 50 and is shown as item 49, 5.0.
        If gbytMcuFlash(ConfigBaseOffset + 100) = 0 Or gbytMcuFlash(ConfigBaseOffset + 100) > 250 Then
            gbytMcuFlash(ConfigBaseOffset + 100) = 50
        End If
        frmDmrFskCfg.cboDmrFskCfg_1.SelectedIndex = gbytMcuFlash(ConfigBaseOffset + 100) - 1
        If gbytMcuFlash(ConfigBaseOffset + 101) = 0 Or gbytMcuFlash(ConfigBaseOffset + 101) > 250 Then
            gbytMcuFlash(ConfigBaseOffset + 101) = 50
        End If
        frmDmrFskCfg.cboDmrFskCfg_2.SelectedIndex = gbytMcuFlash(ConfigBaseOffset + 101) - 1
        If gbytMcuFlash(ConfigBaseOffset + 102) = 0 Or gbytMcuFlash(ConfigBaseOffset + 102) > 250 Then
            gbytMcuFlash(ConfigBaseOffset + 102) = 50
        End If
        frmDmrFskCfg.cboDmrFskCfg_3.SelectedIndex = gbytMcuFlash(ConfigBaseOffset + 102) - 1

        ' Values 0..254 map straight onto the 255 items of cboDmrFskCfg_4, where the first item is
        ' text and the rest read 1..254.
        If gbytMcuFlash(ConfigBaseOffset + 178) > 254 Then
            gbytMcuFlash(ConfigBaseOffset + 178) = 0
        End If
        frmDmrFskCfg.cboDmrFskCfg_4.SelectedIndex = gbytMcuFlash(ConfigBaseOffset + 178)
        ' Any nonzero value in bytes 94 and 154 is normalized to 1, so the image holds only 0 or 1
        ' for these checkboxes.
        If gbytMcuFlash(ConfigBaseOffset + 94) = 0 Then
            frmDmrFskCfg.chkDmrFskCfg_0.Checked = False
        Else
            gbytMcuFlash(ConfigBaseOffset + 94) = 1
            frmDmrFskCfg.chkDmrFskCfg_0.Checked = True
        End If
        If gbytMcuFlash(ConfigBaseOffset + 154) = 0 Then
            frmDmrFskCfg.chkDmrFskCfg_1.Checked = False
        Else
            gbytMcuFlash(ConfigBaseOffset + 154) = 1
            frmDmrFskCfg.chkDmrFskCfg_1.Checked = True
        End If

        ' The forced NoShow setting is applied again before the checkbox is set from bit 0x40.
        ApplyNoShowOption()
        If gbytMcuFlash(ConfigBaseOffset + 230) And &H40 Then
            frmDmrFskCfg.chkDmrFskCfg_2.Checked = True
        Else
            frmDmrFskCfg.chkDmrFskCfg_2.Checked = False
        End If
        ProgramOptMask_Dec()
        Return True
    End Function

    ''' <summary>
    ''' Sets captions from mstrSoftFace and fills the fixed combo lists whose sizes
    ''' LoadControlValues relies on: 11 items for cboDmrFskCfg_0, 250 each for cboDmrFskCfg_1..3 and
    ''' 255 for cboDmrFskCfg_4.
    ''' </summary>
    Public Function PopulateStaticControls() As Boolean
        frmDmrFskCfg.Text = mstrSoftFace(1801)
        frmDmrFskCfg.lblDmrFskCfg_0.Text = mstrSoftFace(1803)
        frmDmrFskCfg.lblDmrFskCfg_1.Text = mstrSoftFace(1804)
        frmDmrFskCfg.lblDmrFskCfg_2.Text = mstrSoftFace(1805)
        frmDmrFskCfg.lblDmrFskCfg_3.Text = mstrSoftFace(1807)
        frmDmrFskCfg.lblDmrFskCfg_4.Text = mstrSoftFace(1808)
        frmDmrFskCfg.lblDmrFskCfg_5.Text = mstrSoftFace(1809)
        frmDmrFskCfg.lblDmrFskCfg_6.Text = mstrSoftFace(1810)
        frmDmrFskCfg.lblDmrFskCfg_7.Text = mstrSoftFace(1831)

        frmDmrFskCfg.chkDmrFskCfg_0.Text = mstrSoftFace(1802)
        frmDmrFskCfg.chkDmrFskCfg_1.Text = mstrSoftFace(1813)
        frmDmrFskCfg.chkDmrFskCfg_2.Text = mstrSoftFace(1896)
        frmDmrFskCfg.grbDmrFskCfg_1.Text = mstrSoftFace(2731)
        frmDmrFskCfg.grbDmrFskCfg_2.Text = mstrSoftFace(2732)

        frmDmrFskCfg.cboDmrFskCfg_0.Items.Clear()
        For i As Integer = 0 To 9
            frmDmrFskCfg.cboDmrFskCfg_0.Items.Add(mstrSoftFace(1806) & " " & i)
        Next
        ' The eleventh item has the same caption as group grid row 10, so indexes 0..10 here line
        ' up with the group slots that BuildGroupList compares against.
        frmDmrFskCfg.cboDmrFskCfg_0.Items.Add(mstrSoftFace(1814))

        frmDmrFskCfg.cboDmrFskCfg_1.Items.Clear()
        frmDmrFskCfg.cboDmrFskCfg_2.Items.Clear()
        frmDmrFskCfg.cboDmrFskCfg_3.Items.Clear()
        For i As Integer = 0 To 249
            ' The items read 0.1 to 25.0 in steps of 0.1; item i stands for the stored byte i + 1.
            frmDmrFskCfg.cboDmrFskCfg_1.Items.Add(Format((i + 1) / 10, "0.0"))
            frmDmrFskCfg.cboDmrFskCfg_2.Items.Add(Format((i + 1) / 10, "0.0"))
            frmDmrFskCfg.cboDmrFskCfg_3.Items.Add(Format((i + 1) / 10, "0.0"))
        Next

        frmDmrFskCfg.cboDmrFskCfg_4.Items.Clear()
        frmDmrFskCfg.cboDmrFskCfg_4.Items.Add(mstrSoftFace(1721))
        For i As Integer = 1 To 254
            frmDmrFskCfg.cboDmrFskCfg_4.Items.Add(CStr(i))
        Next

        ' Only True and False change visibility; any other ini value leaves the label and the text
        ' box as they were.
        Select Case ReadIni("Soft_Cfg", "NoShowDigServeSpeechEnc")
            Case "True"
                frmDmrFskCfg.lblDmrFskCfg_2.Visible = False
                frmDmrFskCfg.txtDmrFskCfg_1.Visible = False
            Case "False"
                frmDmrFskCfg.lblDmrFskCfg_2.Visible = True
                frmDmrFskCfg.txtDmrFskCfg_1.Visible = True
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the group grid with one fill column and exactly 11 rows, which LoadGroupNamesToGrid
    ''' and BuildGroupList index directly by group slot number.
    ''' </summary>
    Public Function SetupGroupNameGrid() As Boolean
        On Error GoTo ErrHandle
        frmDmrFskCfg.dgvDmrFskCfg_0.Columns.Clear()
        frmDmrFskCfg.dgvDmrFskCfg_0.Rows.Clear()
        frmDmrFskCfg.dgvDmrFskCfg_0.AllowUserToAddRows = False
        frmDmrFskCfg.dgvDmrFskCfg_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrFskCfg.dgvDmrFskCfg_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrFskCfg.dgvDmrFskCfg_0.ColumnHeadersHeight = 45
        frmDmrFskCfg.dgvDmrFskCfg_0.RowTemplate.Height = 50
        frmDmrFskCfg.dgvDmrFskCfg_0.RowHeadersWidth = 100
        frmDmrFskCfg.dgvDmrFskCfg_0.TopLeftHeaderCell.Value = mstrSoftFace(2730)
        frmDmrFskCfg.dgvDmrFskCfg_0.Columns.Add("GroupName", mstrSoftFace(2731))
        frmDmrFskCfg.dgvDmrFskCfg_0.Columns(0).Width = 1000
        frmDmrFskCfg.dgvDmrFskCfg_0.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmDmrFskCfg.dgvDmrFskCfg_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i As Integer = 0 To 10
            frmDmrFskCfg.dgvDmrFskCfg_0.Rows.Add()
            If i < 10 Then
                ' Rows 0..9 get a number after the caption, and row 10 gets the caption of the
                ' last cboDmrFskCfg_0 item.
                frmDmrFskCfg.dgvDmrFskCfg_0.Rows(i).HeaderCell.Value = mstrSoftFace(1394) & " " & (i + 0)
            ElseIf i = 10 Then
                frmDmrFskCfg.dgvDmrFskCfg_0.Rows(i).HeaderCell.Value = mstrSoftFace(1814)
            Else
                frmDmrFskCfg.dgvDmrFskCfg_0.Rows(i).HeaderCell.Value = mstrSoftFace(1394) & " " & (i + 0)
            End If

            ' The Integer result of Mod converts to Boolean, so even rows, row 0 included, take
            ' the tinted colour.
            If i Mod 2 Then '奇数行时颜色
                frmDmrFskCfg.dgvDmrFskCfg_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDmrFskCfg.dgvDmrFskCfg_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next
        For Each column As DataGridViewColumn In frmDmrFskCfg.dgvDmrFskCfg_0.Columns
            ' With sorting off, the user cannot reorder rows, so row position stays equal to slot
            ' number.
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        frmDmrFskCfg.dgvDmrFskCfg_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        frmDmrFskCfg.dgvDmrFskCfg_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmDmrFskCfg.dgvDmrFskCfg_0.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmDmrFskCfg.dgvDmrFskCfg_0.AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmDmrFskCfg.dgvDmrFskCfg_0(0, 0).Selected = False

        frmDmrFskCfg.DmrFskCfg_ApplyRowHeight(frmDmrFskCfg.dgvDmrFskCfg_0)
        Return True
ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_InitGroupNameGrid  261001_110803")
        Return False
    End Function

    ''' <summary>
    ''' Reads the 11 group names into the grid and rebuilds the group index at
    ''' giADDR_FIR_GRP_USER_NAME: byte 0 counts the named groups and the following bytes list their
    ''' slot numbers in ascending order. Example: names in slots 0, 3 and 10 give 3, 0, 3, 10.
    ''' </summary>
    Public Function LoadGroupNamesToGrid() As Boolean
        Dim i As Integer
        Dim slot As Integer
        Dim groupName As String

        On Error GoTo ErrHandle
        gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 0
        slot = giADDR_FIR_GRP_USER_NAME + 1
        For i = 0 To 10
            groupName = DatToShowInfo(giADDR_FIR_GRP_USER_NAME + GroupNameOffset + i * 16, 12)
            groupName = Trim(groupName)
            frmDmrFskCfg.dgvDmrFskCfg_0(0, i).Value = groupName
            If groupName <> "" Then
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) += 1
                gbytMcuFlash(slot) = i
                slot += 1
            Else
                ' A name that is empty after Trim is erased to 0xFF across the whole 16-byte slot,
                ' not just the 12 text bytes.
                For j As Integer = 0 To 16 - 1
                    gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + GroupNameOffset + i * 16 + j) = &HFF
                Next
            End If
        Next
        ' When no group is named, the table is reseeded: Group 0..Group 9 and Priority G are
        ' written back with ShowInfoToDat, and the index becomes 11 followed by 0..10.
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 0 Then
            For i = 0 To 9
                frmDmrFskCfg.dgvDmrFskCfg_0(0, i).Value = "Group" & " " & i
                ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_0(0, i).Value, giADDR_FIR_GRP_USER_NAME + GroupNameOffset + i * 16, 12, &H53)
            Next
            frmDmrFskCfg.dgvDmrFskCfg_0(0, 10).Value = "Priority G"
            ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_0(0, 10).Value, giADDR_FIR_GRP_USER_NAME + GroupNameOffset + 10 * 16, 12, &H53)

            gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 11
            For i = 0 To 11 - 1
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + i) = i
            Next
        End If
        ' BuildGroupList reads the index and the grid that were just filled.
        BuildGroupList()
        Return True

ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_DatToGroupNameGridShow  261001_110804")
        Return False
    End Function

    ''' <summary>
    ''' Same setup as the group grid, but with UserEntryLimit rows, so DetectMemoryLayout must
    ''' already have run; with 2048 entries the rows are added one at a time.
    ''' </summary>
    Public Function SetupUserNameGrid() As Boolean
        On Error GoTo ErrHandle
        frmDmrFskCfg.dgvDmrFskCfg_1.Columns.Clear()
        frmDmrFskCfg.dgvDmrFskCfg_1.Rows.Clear()
        frmDmrFskCfg.dgvDmrFskCfg_1.AllowUserToAddRows = False
        frmDmrFskCfg.dgvDmrFskCfg_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrFskCfg.dgvDmrFskCfg_1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrFskCfg.dgvDmrFskCfg_1.ColumnHeadersHeight = 45
        frmDmrFskCfg.dgvDmrFskCfg_1.RowTemplate.Height = 50
        frmDmrFskCfg.dgvDmrFskCfg_1.RowHeadersWidth = 100
        frmDmrFskCfg.dgvDmrFskCfg_1.TopLeftHeaderCell.Value = mstrSoftFace(2730)
        frmDmrFskCfg.dgvDmrFskCfg_1.Columns.Add("GroupName", mstrSoftFace(2732))
        frmDmrFskCfg.dgvDmrFskCfg_1.Columns(0).Width = 1000
        frmDmrFskCfg.dgvDmrFskCfg_1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmDmrFskCfg.dgvDmrFskCfg_1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i As Integer = 0 To UserEntryLimit - 1
            frmDmrFskCfg.dgvDmrFskCfg_1.Rows.Add()
            If i < 10 Then
                frmDmrFskCfg.dgvDmrFskCfg_1.Rows(i).HeaderCell.Value = mstrSoftFace(2733) & " " & (i + 0)
            Else
                frmDmrFskCfg.dgvDmrFskCfg_1.Rows(i).HeaderCell.Value = mstrSoftFace(2733) & " " & (i + 0)
            End If

            If i Mod 2 Then '奇数行时颜色
                frmDmrFskCfg.dgvDmrFskCfg_1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDmrFskCfg.dgvDmrFskCfg_1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next
        For Each column As DataGridViewColumn In frmDmrFskCfg.dgvDmrFskCfg_1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        frmDmrFskCfg.dgvDmrFskCfg_1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        frmDmrFskCfg.dgvDmrFskCfg_1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmDmrFskCfg.dgvDmrFskCfg_1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmDmrFskCfg.dgvDmrFskCfg_1.AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmDmrFskCfg.dgvDmrFskCfg_1(0, 0).Selected = False

        frmDmrFskCfg.DmrFskCfg_ApplyRowHeight(frmDmrFskCfg.dgvDmrFskCfg_1)
        Return True

ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_InitUserNameGrid  261001_110805")
        Return False
    End Function

    ''' <summary>
    ''' Fills the user grid from one of two storage forms chosen by bit 0x40, erases blank slots to
    ''' 0xFF, seeds defaults when every slot is blank, and then calls BuildUserList. When defaults
    ''' were written it also selects the first combo entry and copies its ID and name into
    ''' txtDmrFskCfg_0, txtDmrFskCfg_2 and the current-name bytes at ConfigBaseOffset + 768.
    ''' </summary>
    Public Function LoadUserNamesToGrid() As Boolean
        Dim i As Integer
        Dim entry As Integer
        Dim userName As String
        Dim defaultsWritten As Boolean
        Dim itemText As String
        On Error GoTo ErrHandle
        ApplyNoShowOption()

        ' Extended form: names start at UserNameExtFirAddr in 16-byte slots and no count byte is
        ' kept; BuildUserList writes the two-byte index.
        If gbytMcuFlash(ConfigBaseOffset + 230) And &H40 Then
            Dim nameCount As Integer
            nameCount = 0
            For entry = 0 To UserEntryLimit - 1
                userName = DatToShowInfo(UserNameExtFirAddr + entry * 16, 12)
                userName = Trim(userName)
                frmDmrFskCfg.dgvDmrFskCfg_1(0, entry).Value = userName
                If userName <> "" Then
                    nameCount += 1

                Else
                    For i = 0 To 16 - 1
                        gbytMcuFlash(UserNameExtFirAddr + entry * 16 + i) = &HFF
                    Next
                End If
            Next

            defaultsWritten = False
            ' Only User 0..User 5 are seeded, into slots 0..5.
            If nameCount = 0 Then
                For i = 0 To 5
                    frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value = "User " & i
                    ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value, UserNameExtFirAddr + i * 16, 12, &H53)
                Next
                defaultsWritten = True
            End If
            BuildUserList()
            If defaultsWritten Then
                frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                itemText = frmDmrFskCfg.cboDmrFskCfg_5.Text
                frmDmrFskCfg.txtDmrFskCfg_0.Text = Mid(itemText, 1, 4)
                ' Items read NNNN-name, so the name starts at character 6 and its length is Len -
                ' 5: the item 0000-User 0 gives 0000 and User 0.
                frmDmrFskCfg.txtDmrFskCfg_2.Text = Mid(itemText, 6, Len(itemText) - 4 - 1)
                ShowInfoToDat(frmDmrFskCfg.txtDmrFskCfg_2.Text, ConfigBaseOffset + 768, 12, &H53)
            End If
        Else
            ' Normal form: the count byte is at UserIndexOffset, the slot numbers follow it and
            ' the names start at UserNameOffset. Each slot number takes one byte, so slot numbers
            ' must stay below 256.
            gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) = 0
            i = giADDR_FIR_GRP_USER_NAME + (UserIndexOffset + 1)
            For entry = 0 To UserEntryLimit - 1
                userName = DatToShowInfo(giADDR_FIR_GRP_USER_NAME + UserNameOffset + entry * 16, 12)
                userName = Trim(userName)
                frmDmrFskCfg.dgvDmrFskCfg_1(0, entry).Value = userName
                If userName <> "" Then
                    gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) += 1
                    gbytMcuFlash(i) = entry
                    i += 1
                Else
                    For j As Integer = 0 To 16 - 1
                        gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserNameOffset + entry * 16 + j) = &HFF
                    Next
                End If
            Next

            defaultsWritten = False
            ' Defaults when every slot is blank: slots 0 and 1 both take the current text of
            ' txtDmrFskCfg_2, slots 2..16 take User 2..User 16, and the index is rewritten as 17
            ' followed by 0..16.
            If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) = 0 Then
                frmDmrFskCfg.dgvDmrFskCfg_1(0, 0).Value = frmDmrFskCfg.txtDmrFskCfg_2.Text
                ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_1(0, 0).Value, giADDR_FIR_GRP_USER_NAME + UserNameOffset + 0 * 16, 12, &H53)
                frmDmrFskCfg.dgvDmrFskCfg_1(0, 1).Value = frmDmrFskCfg.txtDmrFskCfg_2.Text
                ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_1(0, 1).Value, giADDR_FIR_GRP_USER_NAME + UserNameOffset + 1 * 16, 12, &H53)
                For i = 2 To 17 - 1
                    frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value = "User " & i
                    ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value, giADDR_FIR_GRP_USER_NAME + UserNameOffset + i * 16, 12, &H53)
                Next
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) = 17
                For i = 0 To 17 - 1
                    gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + (UserIndexOffset + 1) + i) = i
                Next
                defaultsWritten = True
            End If
            BuildUserList()
            If defaultsWritten Then
                frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                itemText = frmDmrFskCfg.cboDmrFskCfg_5.Text
                ' Normal items read NNN--name, so only three ID characters are taken. The name
                ' still starts at character 6 with length Len - 5, so 002--User 2 gives 002 and
                ' User 2.
                frmDmrFskCfg.txtDmrFskCfg_0.Text = Mid(itemText, 1, 3)
                frmDmrFskCfg.txtDmrFskCfg_2.Text = Mid(itemText, 6, Len(itemText) - 4 - 1)
                ShowInfoToDat(frmDmrFskCfg.txtDmrFskCfg_2.Text, ConfigBaseOffset + 768, 12, &H53)
            End If
        End If
        Return True

ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_DatToUserNameGridShow  261001_110806")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds cboDmrFskCfg_5 from the user data and re-selects the user whose ID is in
    ''' txtDmrFskCfg_0. It then writes the selected ID and name back to txtDmrFskCfg_0,
    ''' txtDmrFskCfg_2 and ConfigBaseOffset + 768. If no prefix matches, the ID is tried as a combo
    ''' position, and failing that item 0 is selected.
    ''' </summary>
    Public Function BuildUserList() As Boolean
        Dim hasItems As Boolean
        Dim slotIndex As Integer
        Dim i As Integer
        Dim itemText As String
        Dim currentId As String
        On Error GoTo ErrHandle
        ApplyNoShowOption()

        If gbytMcuFlash(ConfigBaseOffset + 230) And &H40 Then
            ' The whole two-byte index is first filled with 0xFF, so slots past the last named
            ' user read as 0xFFFF.
            For i = 0 To UserEntryLimit - 1
                gbytMcuFlash(UserNameExtLastAddr + 1 + i * 2 + 0) = &HFF
                gbytMcuFlash(UserNameExtLastAddr + 1 + i * 2 + 1) = &HFF
            Next
            slotIndex = 0
            frmDmrFskCfg.cboDmrFskCfg_5.Items.Clear()
            For i = 0 To UserEntryLimit - 1
                If CStr(frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value) <> "" Then
                    frmDmrFskCfg.cboDmrFskCfg_5.Items.Add(FormatString_Left(CStr(i), "0", 4) & "-" & CStr(frmDmrFskCfg.dgvDmrFskCfg_1(0, i).Value))
                    ' Slot numbers are stored low byte first: user 300 is written as 44, then 1.
                    gbytMcuFlash(UserNameExtLastAddr + 1 + slotIndex * 2 + 0) = i Mod 256
                    gbytMcuFlash(UserNameExtLastAddr + 1 + slotIndex * 2 + 1) = i \ 256
                    slotIndex += 1
                End If
            Next

            currentId = frmDmrFskCfg.txtDmrFskCfg_0.Text
            frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = -1
            If frmDmrFskCfg.cboDmrFskCfg_5.Items.Count >= 1 Then
                For i = 0 To frmDmrFskCfg.cboDmrFskCfg_5.Items.Count - 1
                    ' The match is on the four-digit prefix, so the text box must hold a
                    ' zero-padded ID such as 0042 to match user 42.
                    If currentId = Mid(frmDmrFskCfg.cboDmrFskCfg_5.Items.Item(i).ToString, 1, 4) Then
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
            If frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = -1 Then
                If IsNumeric(currentId) Then
                    ' This fallback treats the number as a position in the compacted list, not as
                    ' a slot number. With users 0, 7 and 9 named, an ID of 2 matches no prefix,
                    ' and 2 < 3 selects item 2, user 9.
                    If CInt(currentId) < frmDmrFskCfg.cboDmrFskCfg_5.Items.Count Then
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = CInt(currentId)
                    Else
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                    End If
                Else
                    frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                End If
            End If
            itemText = frmDmrFskCfg.cboDmrFskCfg_5.Text
            frmDmrFskCfg.txtDmrFskCfg_0.Text = Mid(itemText, 1, 4)
            frmDmrFskCfg.txtDmrFskCfg_2.Text = Mid(itemText, 6, Len(itemText) - 4 - 1)
            ShowInfoToDat(frmDmrFskCfg.txtDmrFskCfg_2.Text, ConfigBaseOffset + 768, 12, &H53)

            frmDmrFskCfg.chkDmrFskCfg_0.Focus()
        Else
            hasItems = False
            frmDmrFskCfg.cboDmrFskCfg_5.Items.Clear()
            ' The normal form lists slots from the stored index rather than from the grid, so the
            ' index must already have been rebuilt by LoadUserNamesToGrid.
            If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) >= 1 Then
                hasItems = True
                For i = 0 To gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + UserIndexOffset) - 1
                    frmDmrFskCfg.cboDmrFskCfg_5.Items.Add(FormatString_Left(CStr(gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + (UserIndexOffset + 1) + i)), "0", 3) & "--" & _
                                             CStr(frmDmrFskCfg.dgvDmrFskCfg_1(0, gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + (UserIndexOffset + 1) + i)).Value))
                Next
            End If
            ' With an empty index, one placeholder item, 000-- followed by the name, is added, and
            ' the same name is written to grid row 0 and to slot 0 of the image.
            If hasItems = False Then
                itemText = mstrSoftFace(2733) & " 0"
                frmDmrFskCfg.cboDmrFskCfg_5.Items.Add("000--" & CStr(itemText))
                frmDmrFskCfg.dgvDmrFskCfg_1(0, 0).Value = itemText
                ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_1(0, 0).Value, giADDR_FIR_GRP_USER_NAME + UserNameOffset + 0 * 16, 12, &H53)
            End If

            currentId = frmDmrFskCfg.txtDmrFskCfg_0.Text
            frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = -1
            If frmDmrFskCfg.cboDmrFskCfg_5.Items.Count >= 1 Then
                For i = 0 To frmDmrFskCfg.cboDmrFskCfg_5.Items.Count - 1
                    If currentId = Mid(frmDmrFskCfg.cboDmrFskCfg_5.Items.Item(i).ToString, 1, 3) Then
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = i
                        ' Byte 88 records the matched combo position only on a prefix match; the
                        ' fallbacks below leave it unchanged.
                        gbytMcuFlash(ConfigBaseOffset + 88) = frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex
                        Exit For
                    End If
                Next
            End If
            If frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = -1 Then
                If IsNumeric(currentId) Then
                    If CInt(currentId) < frmDmrFskCfg.cboDmrFskCfg_5.Items.Count Then
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = CInt(currentId)
                    Else
                        frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                    End If
                Else
                    frmDmrFskCfg.cboDmrFskCfg_5.SelectedIndex = 0
                End If
            End If

            itemText = frmDmrFskCfg.cboDmrFskCfg_5.Text
            frmDmrFskCfg.txtDmrFskCfg_0.Text = Mid(itemText, 1, 3)
            frmDmrFskCfg.txtDmrFskCfg_2.Text = Mid(itemText, 6, Len(itemText) - 4 - 1)
            ShowInfoToDat(frmDmrFskCfg.txtDmrFskCfg_2.Text, ConfigBaseOffset + 768, 12, &H53)

            frmDmrFskCfg.chkDmrFskCfg_0.Focus()
        End If
        Return True
ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_GenUserList  261001_110807")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds cboDmrFskCfg_6 from the group index as NN--name items and selects the item whose
    ''' two-digit slot number equals cboDmrFskCfg_0.SelectedIndex; index 3 picks 03--Group 3. The
    ''' match position is saved at ConfigBaseOffset + 215. With no match, item 0 is selected and
    ''' nothing is saved.
    ''' </summary>
    Public Function BuildGroupList() As Boolean
        Dim i As Integer
        Dim groupText As String
        On Error GoTo ErrHandle
        Dim hasItems As Boolean = False
        frmDmrFskCfg.cboDmrFskCfg_6.Items.Clear()
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) >= 1 Then
            hasItems = True
            For i = 0 To gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) - 1
                frmDmrFskCfg.cboDmrFskCfg_6.Items.Add(FormatString_Left(CStr(gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + i)), "0", 2) & "--" & _
                                      CStr(frmDmrFskCfg.dgvDmrFskCfg_0(0, gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + i)).Value))
            Next
        End If
        ' Placeholder for a count byte of 0: one item for slot 0, whose name is also written to
        ' the grid and to the image.
        If hasItems = False Then
            groupText = mstrSoftFace(1394) & " 0"
            frmDmrFskCfg.cboDmrFskCfg_6.Items.Add("00--" & CStr(groupText))
            frmDmrFskCfg.dgvDmrFskCfg_0(0, 0).Value = groupText
            ShowInfoToDat(frmDmrFskCfg.dgvDmrFskCfg_0(0, 0).Value, giADDR_FIR_GRP_USER_NAME + GroupNameOffset + 0 * 16, 12, &H53)
        End If

        If frmDmrFskCfg.cboDmrFskCfg_6.Items.Count >= 1 Then
            For i = 0 To frmDmrFskCfg.cboDmrFskCfg_6.Items.Count - 1
                ' Val reads the leading digits of the prefix, so 10--Priority G compares as 10.
                If frmDmrFskCfg.cboDmrFskCfg_0.SelectedIndex = CInt(Val(Mid(frmDmrFskCfg.cboDmrFskCfg_6.Items.Item(i).ToString, 1, 2))) Then
                    frmDmrFskCfg.cboDmrFskCfg_6.SelectedIndex = i
                    gbytMcuFlash(ConfigBaseOffset + 215) = frmDmrFskCfg.cboDmrFskCfg_6.SelectedIndex
                    Exit For
                End If
            Next
        End If
        If frmDmrFskCfg.cboDmrFskCfg_6.SelectedIndex = -1 Then
            frmDmrFskCfg.cboDmrFskCfg_6.SelectedIndex = 0
        End If

        frmDmrFskCfg.chkDmrFskCfg_0.Focus()
        Return True
ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_GenGroupList  261001_110808")
        Return False
    End Function

    ''' <summary>
    ''' Lets ChannelRestoreText force bit 0x40: NoShow_199 clears it and NoShow_2047 sets it, and
    ''' both hide chkDmrFskCfg_2. Any other value leaves the bit unchanged and shows the checkbox.
    ''' </summary>
    Public Function ApplyNoShowOption() As Boolean
        On Error GoTo ErrHandle
        If ChannelRestoreText = "NoShow_199" Then
            gbytMcuFlash(ConfigBaseOffset + 230) = gbytMcuFlash(ConfigBaseOffset + 230) And (Not &H40)
            frmDmrFskCfg.chkDmrFskCfg_2.Visible = False
        ElseIf ChannelRestoreText = "NoShow_2047" Then
            gbytMcuFlash(ConfigBaseOffset + 230) = gbytMcuFlash(ConfigBaseOffset + 230) Or &H40
            frmDmrFskCfg.chkDmrFskCfg_2.Visible = False
        Else
            frmDmrFskCfg.chkDmrFskCfg_2.Visible = True
        End If
        Return True

ErrHandle:
        ShowErr("modDmrFskCfg->DmrFskCfg_BaseExtSet_CfgUserNameSort  261001_110809")
        Return False
    End Function
End Module
