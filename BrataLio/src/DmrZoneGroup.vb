''' <summary>
''' Holds the chosen zone and channel for each of up to four groups and converts that state to and
''' from a three-byte record per group in gbytMcuFlash. ZoneByGroup and ChannelIndexByGroup are the
''' shared state. Every validity check goes through DmrZoneList, where a zone is usable only if it
''' lies inside the list and has at least one member. The expected order is LoadExtConfig for the
''' group count, then BufToConfig to read the records, then SetZone, SetChannelNo and ConfigToBuf to
''' write changes back. Revalidate repairs groups whose zone became unusable, and it does nothing
''' until BufToConfig has run.
''' </summary>
Module DmrZoneGroup
    ''' <summary>
    ''' The buffer always holds four group records; BufToConfig, ConfigToBuf and Revalidate walk all
    ''' four slots whatever GroupCount says.
    ''' </summary>
    Public Const DMRZG_GRP_MAX As Integer = 4
    '-- 配置区
    Friend BufferBase As Integer = &H89000
    ''' <summary>
    ''' How many groups are in use, kept within 1 to DMRZG_GRP_MAX by LoadExtConfig.
    ''' </summary>
    Public GroupCount As Integer = 1
    Public ZoneByGroup(0 To DMRZG_GRP_MAX - 1) As Integer
    ''' <summary>
    ''' Holds the chosen channel number minus one, not a position inside the zone's member list;
    ''' ChannelNoOf adds the one back.
    ''' </summary>
    Public ChannelIndexByGroup(0 To DMRZG_GRP_MAX - 1) As Integer
    ''' <summary>
    ''' Set by BufToConfig; until then Revalidate returns at once, so default array values are not
    ''' written over the buffer.
    ''' </summary>
    Public BufferLoaded As Boolean = False
    ''' <summary>
    ''' Group 0's record is a zone byte at 134 and a two-byte channel index at 135 and 136; each
    ''' later group starts DMRZG_STEP bytes further on.
    ''' </summary>
    Const DMRZG_OFF_ZONE As Integer = 134
    Const DMRZG_OFF_CH As Integer = 135
    ''' <summary>
    ''' Example: group 2 gives a zone byte at 134 + 2*3 = 140 and ChannelOffset gives 141, with the
    ''' high byte at 142, so the four records fill bytes 134 to 145 without overlap.
    ''' </summary>
    Friend Function ZoneOffset(ByVal iGrp As Integer) As Integer
        ZoneOffset = DMRZG_OFF_ZONE + iGrp * DMRZG_STEP
    End Function
    Friend Function ChannelOffset(ByVal iGrp As Integer) As Integer
        ChannelOffset = DMRZG_OFF_CH + iGrp * DMRZG_STEP
    End Function
    '-- 读 cfg 里的分组设置
    Friend Function LoadExtConfig() As Boolean
        On Error GoTo Errtrap
        Dim strV As String
        ' A missing or non-numeric entry leaves GroupCount as it was; a numeric one is rounded by
        ' CInt and then range-checked, so "5" or "0" both end up as 1.
        strV = ReadIni("DMR_ExtSet", "DmrZone_GrpCnt")
        If IsNumeric(strV) Then
            GroupCount = CInt(Val(strV))
        End If
        If (GroupCount < 1 Or GroupCount > DMRZG_GRP_MAX) Then
            GroupCount = 1
        End If
        LoadExtConfig = True
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_Get_ExtCfg  _05  261001_091423")
        LoadExtConfig = False
    End Function
    Const DMRZG_STEP As Integer = 3
    ''' <summary>
    ''' Returns 0 for any index outside the zone list and for zones above 127, so such zones never
    ''' count as usable.
    ''' </summary>
    Friend Function MemberCount(ByVal iZone As Integer) As Integer
        On Error GoTo Errtrap
        If (iZone < 0 Or iZone > DmrZoneList.ZoneCount - 1) Then
            MemberCount = 0 : Exit Function
        End If
        If iZone > 127 Then
            MemberCount = 0 : Exit Function
        End If
        MemberCount = DmrZoneList.ZoneMemberCounts(iZone)
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_MemberCnt  _07  261001_091424")
        MemberCount = 0
    End Function
    ''' <summary>
    ''' Every fallback in this module and in the face module relies on this test of existence plus
    ''' at least one member.
    ''' </summary>
    Friend Function ZoneUsable(ByVal iZone As Integer) As Boolean
        On Error GoTo Errtrap
        If (iZone < 0 Or iZone > DmrZoneList.ZoneCount - 1) Then
            ZoneUsable = False : Exit Function
        End If
        If MemberCount(iZone) < 1 Then
            ZoneUsable = False : Exit Function
        End If
        ZoneUsable = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_ZoneUsable  _09  261001_091425")
        ZoneUsable = False
    End Function
    '-- 从 iFrom 开始往后，找第一个可用的区序号；
    '-- 返回 -1 表示没有可用的区
    Friend Function NextUsableZone(ByVal iFrom As Integer) As Integer
        On Error GoTo Errtrap
        Dim i As Integer
        ' A negative start is clamped to 0; callers pass 0 to get the first usable zone in list
        ' order.
        For i = Math.Max(iFrom, 0) To DmrZoneList.ZoneCount - 1
            If ZoneUsable(i) Then
                NextUsableZone = i
                Exit Function
            End If
        Next i
        NextUsableZone = -1
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_NextUsableZone  _11  261001_091426")
        NextUsableZone = -1
    End Function
    ''' <summary>
    ''' Returns 0 when the zone is unusable or iMem is out of range; callers treat any channel
    ''' number below 1 as no channel.
    ''' </summary>
    Friend Function MemberChannelNo(ByVal iZone As Integer, ByVal iMem As Integer) As Integer
        '-- iMem: 0-based
        On Error GoTo Errtrap
        If ZoneUsable(iZone) = False Then
            MemberChannelNo = 0
            Exit Function
        End If
        If (iMem < 0 Or iMem > MemberCount(iZone) - 1) Then
            MemberChannelNo = 0
            Exit Function
        End If
        MemberChannelNo = DmrZoneList.GetMemberChannelNo(iZone, iMem)
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_MemChNo  _13  261001_091427")
        MemberChannelNo = 0
    End Function
    Friend Function FirstChannelNo(ByVal iZone As Integer) As Integer
        FirstChannelNo = MemberChannelNo(iZone, 0)
    End Function
    ''' <summary>
    ''' Channel numbers below 1 are rejected before the scan, so the 0 meaning no channel is never
    ''' reported as present; a zone outside the list has no members to match.
    ''' </summary>
    Friend Function ZoneHasChannel(ByVal iZone As Integer, ByVal iChNo As Integer) As Boolean
        On Error GoTo Errtrap
        Dim i As Integer
        If iChNo < 1 Then
            ZoneHasChannel = False
            Exit Function
        End If
        For i = 0 To MemberCount(iZone) - 1
            If DmrZoneList.GetMemberChannelNo(iZone, i) = iChNo Then
                ZoneHasChannel = True
                Exit Function
            End If
        Next i
        ZoneHasChannel = False
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_ZoneHasChNo  _16  261001_091428")
        ZoneHasChannel = False
    End Function
    '-- === 缓冲区(文件内容)与配置(模块全局变量)互相转换 ===
    Friend Function GetZoneOfGroup(ByVal iGrp As Integer) As Integer
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            GetZoneOfGroup = 0
        Else
            GetZoneOfGroup = ZoneByGroup(iGrp)
        End If
    End Function
    Friend Function GetChannelIndexOfGroup(ByVal iGrp As Integer) As Integer
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            GetChannelIndexOfGroup = 0
        Else
            GetChannelIndexOfGroup = ChannelIndexByGroup(iGrp)
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the channel number from the stored index and keeps it only if the group's zone
    ''' still contains it. Example: index 4 gives channel 5; if the zone's members are 7 and 9 the
    ''' result is 7, and for an unusable zone it is 0.
    ''' </summary>
    Friend Function ChannelNoOf(ByVal iGrp As Integer) As Integer
        On Error GoTo Errtrap
        Dim iZone As Integer
        Dim iChNo As Integer
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            ChannelNoOf = 0 : Exit Function
        End If
        iChNo = ChannelIndexByGroup(iGrp) + 1
        iZone = ZoneByGroup(iGrp)
        If ZoneHasChannel(iZone, iChNo) Then
            ChannelNoOf = iChNo : Exit Function
        End If
        ChannelNoOf = FirstChannelNo(ZoneByGroup(iGrp))
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_ChNoOf  _20  261001_091429")
        ChannelNoOf = 0
    End Function
    ''' <summary>
    ''' An unusable zone is refused and leaves the group unchanged; an accepted zone also resets the
    ''' channel to its first member, dropping any earlier channel choice.
    ''' </summary>
    Friend Function SetZone(ByVal iGrp As Integer, ByVal iZone As Integer) As Boolean
        On Error GoTo Errtrap
        Dim iChNo As Integer
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            SetZone = False : Exit Function
        End If
        If ZoneUsable(iZone) = False Then
            SetZone = False : Exit Function
        End If
        ZoneByGroup(iGrp) = iZone
        iChNo = FirstChannelNo(iZone)
        If iChNo < 1 Then
            ChannelIndexByGroup(iGrp) = 0
        Else
            ChannelIndexByGroup(iGrp) = iChNo - 1
        End If
        SetZone = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_SetZone  _22  261001_091430")
        SetZone = False
    End Function
    ''' <summary>
    ''' Only a channel that belongs to the group's current zone is accepted, so when both change,
    ''' SetZone must run first.
    ''' </summary>
    Friend Function SetChannelNo(ByVal iGrp As Integer, ByVal iChNo As Integer) As Boolean
        On Error GoTo Errtrap
        If iGrp < 0 Or iGrp > DMRZG_GRP_MAX - 1 Then
            SetChannelNo = False : Exit Function
        End If
        If ZoneHasChannel(ZoneByGroup(iGrp), iChNo) = False Then
            SetChannelNo = False : Exit Function
        End If
        ChannelIndexByGroup(iGrp) = iChNo - 1
        SetChannelNo = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_SetChNo  _24  261001_091431")
        SetChannelNo = False
    End Function
    ''' <summary>
    ''' A zone byte naming an unusable zone is replaced by the first usable zone, and a channel not
    ''' in that zone by the zone's first member. The arrays therefore hold values DmrZoneList
    ''' accepts, or zeros when no zone is usable.
    ''' </summary>
    Friend Function BufToConfig() As Boolean
        On Error GoTo Errtrap
        Dim iGrp As Integer
        Dim iZone As Integer
        Dim iChNo As Integer
        Dim iV As Integer
        For iGrp = 0 To DMRZG_GRP_MAX - 1
            iZone = gbytMcuFlash(BufferBase + ZoneOffset(iGrp))
            If ZoneUsable(iZone) = False Then
                iZone = NextUsableZone(0)
            End If
            ' NextUsableZone gives -1 only when no zone in the list is usable.
            If iZone < 0 Then
                ZoneByGroup(iGrp) = 0
                ChannelIndexByGroup(iGrp) = 0
                GoTo next_grp
            Else
                ZoneByGroup(iGrp) = iZone
                iV = gbytMcuFlash(BufferBase + ChannelOffset(iGrp))
                ' Little-endian: bytes 44 and 1 give 44 + 1*256 = 300, which is channel number
                ' 301.
                iV = iV + gbytMcuFlash(BufferBase + ChannelOffset(iGrp) + 1) * 256
                iChNo = iV + 1
                If ZoneHasChannel(iZone, iChNo) = False Then
                    iChNo = FirstChannelNo(iZone)
                End If
                If iChNo < 1 Then
                    ChannelIndexByGroup(iGrp) = 0
                Else
                    ChannelIndexByGroup(iGrp) = iChNo - 1
                End If
            End If
next_grp:
        Next iGrp
        BufferLoaded = True
        BufToConfig = True
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_BufToCfg  _26  261001_091432")
        BufToConfig = False
    End Function
    ''' <summary>
    ''' Slots beyond GroupCount copy group 0's zone and channel, and their array entries are updated
    ''' to match, so hidden groups mirror the first group.
    ''' </summary>
    Friend Function ConfigToBuf() As Boolean
        On Error GoTo Errtrap
        Dim iGrp As Integer
        Dim iGrpX As Integer
        Dim iZone As Integer
        Dim iChNo As Integer
        Dim iIdxCh As Integer
        For iGrp = 0 To DMRZG_GRP_MAX - 1
            ' Example: with GroupCount 2, slots 2 and 3 take group 0's values while slots 0 and 1
            ' keep their own.
            If iGrp > GroupCount - 1 Then
                iGrpX = 0
            Else
                iGrpX = iGrp
            End If
            iZone = GetZoneOfGroup(iGrpX) '-- 从哪个位置复制：超过分组数量的位置取第一个分组。
            If ZoneUsable(iZone) = False Then
                ' Only the buffer gets the substitute zone. ZoneByGroup of a visible group keeps
                ' its old value, and the channel is the substitute zone's first member.
                iZone = NextUsableZone(0)
                If iZone < 0 Then
                    iZone = 0 : iChNo = 0
                Else
                    iChNo = FirstChannelNo(iZone)
                End If
            Else
                iChNo = ChannelNoOf(iGrpX)
            End If
            If iGrp <> iGrpX Then
                '-- 更新一下
                ZoneByGroup(iGrp) = iZone
                If iChNo < 1 Then
                    ChannelIndexByGroup(iGrp) = 0
                Else
                    ChannelIndexByGroup(iGrp) = iChNo - 1
                End If
            End If
            gbytMcuFlash(BufferBase + ZoneOffset(iGrp)) = iZone And &HFF
            If iChNo < 1 Then
                iIdxCh = 0
            Else
                iIdxCh = iChNo - 1
            End If
            ' Index 300 is written as 300 Mod 256 = 44, then 300 \ 256 = 1, the inverse of the
            ' read in BufToConfig.
            gbytMcuFlash(BufferBase + ChannelOffset(iGrp)) = iIdxCh Mod 256
            gbytMcuFlash(BufferBase + ChannelOffset(iGrp) + 1) = iIdxCh \ 256
        Next iGrp
        ConfigToBuf = True
        Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_CfgToBuf  _28  261001_091433")
        ConfigToBuf = False
    End Function
    ''' <summary>
    ''' Moves each group whose zone is no longer usable to the first usable zone, or to zone 0 when
    ''' none exists, then rewrites the buffer. Index 0 is enough, because ConfigToBuf goes through
    ''' ChannelNoOf, which swaps a channel outside the zone for its first member.
    ''' </summary>
    Friend Function Revalidate() As Boolean
        On Error GoTo Errtrap
        Dim i As Integer
        Dim iZone As Integer
        If BufferLoaded = False Then
            Revalidate = True : Exit Function
        End If
        For i = 0 To DMRZG_GRP_MAX - 1
            iZone = GetZoneOfGroup(i)
            If ZoneUsable(iZone) = False Then
                iZone = NextUsableZone(0)
                If iZone < 0 Then
                    iZone = 0
                End If
                ZoneByGroup(i) = iZone
                ChannelIndexByGroup(i) = 0
            End If
        Next i
        ConfigToBuf()
        Revalidate = True : Exit Function
Errtrap:
        ShowErr("modDmrZoneGrp->DmrZG_Revalidate  261001_091434")
        Revalidate = False
    End Function
End Module
