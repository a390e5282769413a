' Reads and edits fixed-length DMR channel and VFO records inside the shared byte image
' gbytMcuFlash. LoadExtConfig pulls the record length and start and end addresses from the ini
' file. FitChannelRegion then trims ChannelCount so every channel record lies inside both the
' configured last address and the image, and sets IsLoaded; the channel routines that test
' IsLoaded return 0 or False until that has succeeded. Records are addressed by 1-based number
' from a start address, and a slot counts as empty when its receive frequency is not valid packed
' BCD or is below 10 MHz. Frequencies are stored as four little-endian BCD bytes in 10 Hz units,
' and deletes fill a record with &HFF so it reads as empty again.
Option Compare Text

Module DmrChannelModule

#Region "Declarations"

#Region "Constants"

   ''' <summary>
   ''' Bytes per channel or VFO record; also the fallback when the ini gives no positive length.
   ''' </summary>
   Public Const DMRCH_REC_LEN As Integer = 128

   ''' <summary>
   ''' Byte offsets inside a record: receive and transmit frequencies are 4-byte BCD fields, and the
   ''' name field holds DMRCH_NAME_CHAR_CNT characters.
   ''' </summary>
   Public Const DMRCH_OFF_RX As Integer = 0
   Public Const DMRCH_OFF_TX As Integer = 4
   Public Const DMRCH_OFF_NAME As Integer = 48
   Public Const DMRCH_NAME_CHAR_CNT As Integer = 16

   ''' <summary>
   ''' Number of VFO slots; IsVfoEmpty and every VFO scan below use this constant rather than
   ''' VfoCount.
   ''' </summary>
   Public Const DMRCH_VFO_CNT As Integer = 128

   ''' <summary>
   ''' Object kinds for ObjectAddress; any value other than DMROBJ_VFO resolves to a channel
   ''' address.
   ''' </summary>
   Public Const DMROBJ_CH As Integer = 0
   Public Const DMROBJ_VFO As Integer = 1

#End Region

#Region "Constants"

   ' For backup file compare
   Public Const DMRCH_OFF_NAME_OLD As Integer = 20
   ''' <summary>
   ''' WriteNameAt writes an empty string into this older name area whenever a new name is stored.
   ''' </summary>
   Public Const DMRCH_NAME_OLD_LEN As Integer = 12

   ''' <summary>
   ''' A byte of &amp;HFF here makes IsAddressDigital report the record as not DMR; any other value
   ''' counts as DMR.
   ''' </summary>
   Public Const DMRCH_OFF_DMRFLAG As Integer = 64

   Public Const DMRCH_OFF_SLOT As Integer = 65
   Public Const DMRCH_OFF_CC_TX As Integer = 66
   Public Const DMRCH_OFF_CC_RX As Integer = 67
   Public Const DMRCH_OFF_TXCONTACT As Integer = 68
   Public Const DMRCH_OFF_RXGRP As Integer = 69
   Public Const DMRCH_OFF_POLITE As Integer = 70
   Public Const DMRCH_OFF_EMG As Integer = 71
   Public Const DMRCH_OFF_ENC As Integer = 80
   Public Const DMRCH_OFF_CALLTYPE As Integer = 81
   Public Const DMRCH_OFF_SMS As Integer = 86
   Public Const DMRCH_OFF_GPS As Integer = 87
   Public Const DMRCH_OFF_STUN As Integer = 88
   Public Const DMRCH_OFF_RXSQL As Integer = 89
   Public Const DMRCH_OFF_HOLDPV As Integer = 90
   Public Const DMRCH_OFF_HOLDGP As Integer = 91
   Public Const DMRCH_OFF_SCAN As Integer = 92
   Public Const DMRCH_OFF_ROAM As Integer = 93
   Public Const DMRCH_OFF_SMSTPL As Integer = 94
   Public Const DMRCH_OFF_TOT As Integer = 95
   Public Const DMRCH_OFF_TOTPRE As Integer = 97
   Public Const DMRCH_OFF_TOTREKEY As Integer = 98
   Public Const DMRCH_OFF_RADIOID As Integer = 99

   ''' <summary>
   ''' Written to both receive and transmit by AddChannel, so a new slot no longer reads as empty.
   ''' </summary>
   Public Const DMRCH_DEF_FRE_HZ As Long = 400000000
   ''' <summary>
   ''' Largest value EncodeBcdFrequency accepts: divided by 10 it is 99999999, the most that eight
   ''' BCD digits can hold.
   ''' </summary>
   Public Const DMRCH_FRE_MAX_HZ As Long = 999999990

#End Region

#Region "Variables"

   ''' <summary>
   ''' Record size used for address math and copies; LoadExtConfig may replace it from the ini.
   ''' </summary>
   Public RecordLength As Integer = DMRCH_REC_LEN          ' def record length

   ''' <summary>
   ''' FitChannelRegion rejects a start address of 0 or less, and a last address of 0 skips the
   ''' upper-bound trim.
   ''' </summary>
   Public ChannelStartAddr As Integer = 0        ' first addr     (addr / offset)
   Public ChannelLastAddr As Integer = 0         ' last addr      (0=don't verify last)

   Public VfoStartAddr As Integer = 7249920      ' &H6EA000  first addr for Vfo object

   ''' <summary>
   ''' Upper bound for channel numbers; FitChannelRegion may shrink it to fit the configured end and
   ''' the image length.
   ''' </summary>
   Public ChannelCount As Integer = 2048         ' ch count
   Public ActiveRecordLength As Integer = DMRCH_REC_LEN    ' ch record -> buffer
   Public VfoCount As Integer = DMRCH_VFO_CNT              ' vfo count

   ''' <summary>
   ''' Set only by FitChannelRegion on success and cleared by LoadExtConfig before fitting;
   ''' FindMaxChannelNo, AddChannel and the record get/set routines return early while it is False.
   ''' </summary>
   Public IsLoaded As Boolean = False            ' region config valid ?

   ''' <summary>
   ''' Cache refreshed by FindMaxChannelNo, which DeleteChannel and RefreshConfig call.
   ''' </summary>
   Public MaxChannelNo As Integer = 0            ' max used ch no

#End Region

#End Region

#Region "Methods"

   ' -----------------------------------
   ' ---   Region Config
   ' -----------------------------------

#Region "Region Config"

   ' set IsLoaded
   Friend Function FitChannelRegion() As Boolean

      On Error GoTo ErrHnd

      ' A start address of 0 counts as unset, and a zero length would make the count division
      ' below fail.
      If ChannelStartAddr <= 0 OrElse RecordLength <= 0 Then
         Return False
      End If

      ' [channel] ch cnt (not obj)
      Dim tmpLngAddr As Long = CLng(ChannelStartAddr) + CLng(ChannelCount) * CLng(RecordLength) - 1
      ' Long math keeps start + count * length from overflowing Integer. Example: start 4096 with
      ' 2048 records of 128 bytes ends at 266239; with a last address of 73727 the count becomes
      ' (73727 - 4096 + 1) \ 128 = 544.
      If ChannelLastAddr > 0 AndAlso tmpLngAddr > ChannelLastAddr Then
         ChannelCount = CInt((CLng(ChannelLastAddr) - CLng(ChannelStartAddr) + 1) \ RecordLength)
         tmpLngAddr = CLng(ChannelStartAddr) + CLng(ChannelCount) * CLng(RecordLength) - 1
      End If

      ' fit FlashImage.Length
      If gbytMcuFlash IsNot Nothing Then
         ' Trims again so the final record ends inside gbytMcuFlash; e.g. a 200000-byte image from
         ' start 4096 leaves (200000 - 4096) \ 128 = 1530 records. Skipped when no image is
         ' present.
         If tmpLngAddr > gbytMcuFlash.Length - 1 Then
            ChannelCount = (gbytMcuFlash.Length - ChannelStartAddr) \ RecordLength
         End If
      End If

      ' A region too small for one record leaves IsLoaded unchanged and reports failure.
      If ChannelCount < 1 Then
         Return False
      End If

      IsLoaded = True

      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_RegionFit  261001_110630")
      Return False
   End Function

   ' load param from cfg
   Friend Function LoadExtConfig() As Boolean

      On Error GoTo ErrHnd
      Dim strBuf As String

      ' DmrChannel
      strBuf = ReadIni("DMR_Channel", "DmrCh_RecLen")
      ' Non-numeric or missing entries keep the current value; a non-positive result falls back to
      ' DMRCH_REC_LEN.
      If IsNumeric(strBuf) Then
         RecordLength = CInt(strBuf)
      End If
      If RecordLength <= 0 Then
         RecordLength = DMRCH_REC_LEN
      End If

      ' [channel] addr_fir
      strBuf = ReadIni("DMR_Channel", "DmrCh_ADDR_FIR")
      ' Addresses are accepted only as exactly eight hex digits; any other length leaves the
      ' previous address in place.
      If Len(strBuf) = 8 Then
         ChannelStartAddr = CInt(Val("&H" & strBuf))
      End If

      ' [channel] addr_last
      strBuf = ReadIni("DMR_Channel", "DmrCh_ADDR_LAST")
      If Len(strBuf) = 8 Then
         ChannelLastAddr = CInt(Val("&H" & strBuf))
      End If

      ' [vfo] addr_fir
      strBuf = ReadIni("DMR_Channel", "DmrCh_Vfo_Addr_Fir")
      If Len(strBuf) = 8 Then
         VfoStartAddr = CInt(Val("&H" & strBuf))
      End If

      '' fit (calc ChannelCount)
      ActiveRecordLength = RecordLength
      ' Cleared first so a failed fit cannot leave an earlier successful state marked valid.
      IsLoaded = False
      If FitChannelRegion() = False Then
         Return False
      End If

      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_Get_ExtCfg  261001_110631")
      Return False
   End Function

   ''' <summary>
   ''' 1-based: channel 1 sits at ChannelStartAddr, channel 3 at start + 2 * RecordLength. No range
   ''' check here; callers such as IsChannelEmpty validate the number.
   ''' </summary>
   Friend Function ChannelAddress(ByVal iChNo As Integer) As Integer
      Return ChannelStartAddr + (iChNo - 1) * RecordLength
   End Function

   Friend Function ObjectAddress(ByVal iObj As Integer, ByVal iNo As Integer) As Integer
      If iObj = DMROBJ_VFO Then
         Return VfoAddress(iNo)
      End If
      Return ChannelAddress(iNo)
   End Function

   ''' <summary>
   ''' Same layout as channels, counted from VfoStartAddr and sharing RecordLength.
   ''' </summary>
   Friend Function VfoAddress(ByVal iVfoNo As Integer) As Integer
      Return VfoStartAddr + (iVfoNo - 1) * RecordLength
   End Function

#End Region

   ' -----------------------------------
   ' ---   Base - convert / range fix
   ' -----------------------------------

   Friend Function ReadBcdFrequency(ByVal iAddr As Integer) As Long
      On Error GoTo ErrHnd
      ' Decodes the 4-byte BCD value at an absolute image address; invalid digits give 0.
      Return DecodeBcdFrequency(gbytMcuFlash, iAddr)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_BcdToHz  261001_110632")
      Return 0
   End Function

   Friend Function DecodeBcdFrequency(ByVal arrbyt() As Byte, ByVal iOff As Integer) As Long

      On Error GoTo ErrHnd
      Dim tmpHz As Long = 0
      Dim i As Integer
      Dim tmpByt As Byte, h As Integer, l As Integer

      ' get h, l
      For i = 3 To 0 Step -1
         ' Walks from the most significant byte (offset 3) down, appending two decimal digits per
         ' byte. Example: bytes 50 12 56 14 (hex) give 14561250, returned times 10 as 145612500
         ' Hz.
         tmpByt = arrbyt(iOff + i)

         h = (tmpByt >> 4) And 15
         l = tmpByt And 15

         ' Any nibble above 9, such as in erased &HFF, makes the whole value 0, which callers
         ' treat as no frequency.
         If h > 9 OrElse l > 9 Then
            Return 0
         End If

         tmpHz = tmpHz * 100 + h * 10 + l
      Next

      Return tmpHz * 10

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_BcdToHzArr  261001_110633")
      Return 0
   End Function

   Friend Function WriteFrequency(ByVal lHz As Long, ByVal iAddr As Integer) As Boolean

      ' Encodes into a scratch buffer first, so an out-of-range frequency leaves the image
      ' untouched.
      Dim tmpByt(3) As Byte

      On Error GoTo ErrHnd
      If EncodeBcdFrequency(lHz, tmpByt, 0) = False Then
         Return False
      End If

      gbytMcuFlash(iAddr) = tmpByt(0)
      gbytMcuFlash(iAddr + 1) = tmpByt(1)
      gbytMcuFlash(iAddr + 2) = tmpByt(2)
      gbytMcuFlash(iAddr + 3) = tmpByt(3)

      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_HzToBcd  261001_110634")
      Return False
   End Function

   Friend Function EncodeBcdFrequency(ByVal lHz As Long, ByVal arrbyt() As Byte, ByVal iOff As Integer) As Boolean

      On Error GoTo ErrHnd

      ' Negative or above-maximum values are rejected without writing any byte.
      If lHz < 0 OrElse lHz > DMRCH_FRE_MAX_HZ Then
         Return False
      End If

      Dim i As Integer, h As Integer, l As Integer
      Dim tmpLng As Long
      ' Drops the 10 Hz digit, truncating any remainder, then fills bytes from offset 0 upward
      ' with the low digit in the low nibble. Example: 400000000 Hz becomes 40000000 and encodes
      ' as 00 00 00 40; 145612500 Hz encodes as 50 12 56 14.
      tmpLng = lHz \ 10
      For i = 0 To 3
         l = CInt(tmpLng Mod 10)
         tmpLng = tmpLng \ 10
         h = CInt(tmpLng Mod 10)
         tmpLng = tmpLng \ 10
         arrbyt(iOff + i) = CByte(h << 4 Or l)
      Next

      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_HzToBcdArr  261001_110635")
      Return False
   End Function

   Friend Function FrequencyText(ByVal iChNo As Integer, ByVal bTx As Boolean) As String

      On Error GoTo ErrHnd
      ' Resolves the channel number without a range check and formats its receive or transmit
      ' field.
      Return FrequencyTextAt(ChannelAddress(iChNo), bTx)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_FreText  261001_110636")
      Return ""
   End Function

   ' hz (dec=false : xxx.xxxx0, dec=true : xxx.xxxxx0)
   Friend Function ParseFrequency(ByVal strFre As String, Optional ByVal bDec As Boolean = False) As Long

      Dim strBuf, strHz As String, lHz As Long, i, iDotPos As Integer, dDec As Double
      On Error GoTo ErrHnd

      ' Blank input returns 0 and non-numeric input returns -1, so callers can tell no entry from
      ' a bad entry.
      strBuf = Trim(strFre)
      If strBuf = "" Then
         Return 0
      End If

      If Not IsNumeric(strBuf) Then
         Return -1
      End If

      ' Decimal mode parses megahertz: '145.6125' gives CLng(14561250) * 10 = 145612500 Hz; input
      ' without a dot gets '.00000' appended first.
      If bDec = True Then
         iDotPos = strBuf.IndexOf(".")

         If iDotPos < 0 Then
            strBuf = strBuf & ".00000"
            iDotPos = strBuf.IndexOf(".")
         End If

         ' The dot must follow one to four integer digits, and the value must lie above 0 and at
         ' most 999.99999 MHz.
         If iDotPos < 1 OrElse iDotPos > 4 Then
            Return -1
         End If

         dDec = CDbl(strBuf)
         If dDec <= 0 OrElse dDec > 999.99999 Then
            Return -1
         End If

         Return CLng(dDec * 100000) * 10

      End If

      ' Digit mode keeps only the digits, ignoring where the dot was, and reads them as an
      ' eight-digit field starting at hundreds of MHz: '145.6125' gives 1456125, padded to
      ' 14561250 and returned as 145612500 Hz; digits past the eighth are dropped.
      strHz = ""
      For i = 0 To strBuf.Length - 1
         If strBuf(i) >= "0"c AndAlso strBuf(i) <= "9"c Then
            strHz = strHz & strBuf(i)
         End If
      Next

      If strHz.Length < 1 Then
         Return -1
      End If

      If strHz.Length > 8 Then
         strHz = strHz.Substring(0, 8)
      End If

      lHz = CLng(strHz)

      For i = 1 To 8 - strHz.Length
         lHz = lHz * 10
      Next

      Return lHz * 10

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_FreTextToHz  261001_110637")
      Return -1
   End Function

   Friend Function FixFrequencyRange(ByVal lHz As Long) As Long

      On Error GoTo ErrHnd
      ' Zero and negative values, such as ParseFrequency's 0 and -1 results, pass through
      ' unchanged.
      If lHz <= 0 Then
         Return lHz
      End If

      Dim lKhz As Long
      ' FreRangeChkOp receives the value in 10 Hz units; a non-positive result keeps the original
      ' frequency, otherwise the result is scaled back to Hz.
      lKhz = FreRangeChkOp(lHz \ 10)
      If lKhz <= 0 Then
         Return lHz
      End If
      Return lKhz * 10

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_FreRangeFix  261001_110638")
      Return lHz
   End Function

   ' -----------------------------------
   ' ---   Channel - address state
   ' -----------------------------------

#Region "Channel - address state"

   Friend Function IsChannelEmpty(ByVal iChNo As Integer) As Boolean
      On Error GoTo ErrHnd

      ' Out-of-range numbers report empty instead of reading the image.
      If iChNo < 1 OrElse iChNo > ChannelCount Then
         Return True
      End If
      Return IsAddressEmpty(ChannelAddress(iChNo))

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_IsEmpty  261001_110639")
      Return True
   End Function

   Friend Function IsChannelDigital(ByVal iChNo As Integer) As Boolean
      On Error GoTo ErrHnd
      ' No range check: an address outside the image raises an error that is shown, and False is
      ' returned.
      Return IsAddressDigital(ChannelAddress(iChNo))

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_IsDigital  261001_110640")
      Return False
   End Function

   ' Empty when rx bcd invalid
   Friend Function IsAddressEmpty(ByVal iAddr As Integer) As Boolean
      Dim i As Integer, tmpByt As Integer
      On Error GoTo ErrHnd

      ' Each receive byte must be valid packed BCD; erased &HFF fails on its nibbles.
      For i = 0 To 3
         tmpByt = gbytMcuFlash(iAddr + DMRCH_OFF_RX + i)

         If tmpByt > &H99 OrElse (tmpByt >> 4 And 15) > 9 OrElse (tmpByt And 15) > 9 Then
            Return True
         End If
      Next

      ' A zero top byte means the receive frequency is below 10 MHz, which also counts as an empty
      ' slot.
      If gbytMcuFlash(iAddr + DMRCH_OFF_RX + 3) = &H0 Then
         Return True
      End If

      Return False

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrIsEmpty  261001_110641")
      Return True
   End Function

   ' DMR
   Friend Function IsAddressDigital(ByVal iAddr As Integer) As Boolean
      On Error GoTo ErrHnd
      If gbytMcuFlash(iAddr + DMRCH_OFF_DMRFLAG) = &HFF Then
         Return False
      End If
      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrIsDigital  261001_110642")
      Return False
   End Function

#End Region

   ' -----------------------------------
   ' ---   Channel - name
   ' -----------------------------------

#Region "Channel - name"

   Friend Function ReadNameAt(ByVal iAddr As Integer) As String
      On Error GoTo ErrHnd

      ' Name field starts at offset 48 and spans DMRCH_NAME_CHAR_CNT characters.
      Return DatToShowInfo(iAddr + DMRCH_OFF_NAME, DMRCH_NAME_CHAR_CNT)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrGetName  261001_110643")
      Return ""
   End Function

   Friend Function WriteNameAt(ByVal iAddr As Integer, ByVal strName As String) As Boolean

      On Error GoTo ErrHnd

      ' Stores the new name, then writes an empty string into the older name area at
      ' DMRCH_OFF_NAME_OLD.
      ShowInfoToDat(strName, iAddr + DMRCH_OFF_NAME, DMRCH_NAME_CHAR_CNT, &H80)
      ShowInfoToDat("", iAddr + DMRCH_OFF_NAME_OLD, DMRCH_NAME_OLD_LEN, &H60)

      Return True

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrSetName  261001_110644")
      Return False
   End Function

#End Region

   ' -----------------------------------
   ' ---   Channel - frequency
   ' -----------------------------------

#Region "Channel - frequency"

   ' Rx / Tx
   Friend Function FrequencyTextAt(ByVal iAddr As Integer, ByVal bTx As Boolean) As String

      Dim lHz As Long, iFreAddr As Integer

      On Error GoTo ErrHnd

      ' bTx picks the transmit field at offset 4, otherwise the receive field at offset 0.
      If bTx Then
         iFreAddr = iAddr + DMRCH_OFF_TX
      Else
         iFreAddr = iAddr + DMRCH_OFF_RX
      End If

      lHz = ReadBcdFrequency(iFreAddr)
      If lHz <= 0 Then
         Return ""
      End If

      ' Formats as MHz with five decimals in 10 Hz steps: 145612500 gives '145' and (14561250 Mod
      ' 100000) = 61250, so '145.61250'. Undecodable or zero fields give an empty string.
      Return (lHz \ 1000000).ToString("000") & "." & (lHz \ 10 Mod 100000).ToString("00000")

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrFreText  261001_110645")
      Return ""
   End Function

#End Region

   ' -----------------------------------
   ' ---   Buffer (Channel rec copy, read/write value)
   ' -----------------------------------

#Region "Buffer (Channel rec copy, read/write value)"

   Friend Function ReadRecordAt(ByVal iAddr As Integer, ByRef bytBuf() As Byte) As Boolean
      Dim i As Integer
      On Error GoTo ErrHnd
      ' The caller's buffer must exist and hold at least RecordLength bytes; any extra bytes are
      ' left alone.
      If bytBuf Is Nothing Then
         Return False
      End If
      If bytBuf.Length < RecordLength Then
         Return False
      End If
      ' Copies exactly RecordLength bytes starting at the absolute address; an index error routes
      ' to ErrHnd and returns False.
      For i = 0 To RecordLength - 1
         bytBuf(i) = gbytMcuFlash(iAddr + i)
      Next

      Return True
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrGetRecBuf  261001_110646")
      Return False
   End Function

   Friend Function WriteRecordAt(ByVal iAddr As Integer, ByRef bytBuf() As Byte) As Boolean
      Dim i As Integer
      On Error GoTo ErrHnd
      If bytBuf Is Nothing Then
         Return False
      End If
      If bytBuf.Length < RecordLength Then
         Return False
      End If
      ' Overwrites the record in place byte by byte without checking or decoding any field.
      For i = 0 To RecordLength - 1
         gbytMcuFlash(iAddr + i) = bytBuf(i)
      Next

      Return True
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_AddrSetRecBuf  261001_110647")
      Return False
   End Function

#End Region

   ' -----------------------------------
   ' ---   Vfo - address state
   ' -----------------------------------

#Region "Vfo - address state"

   Friend Function IsVfoEmpty(ByVal iVfoNo As Integer) As Boolean
      On Error GoTo ErrHnd
      ' Uses the constant slot count, not VfoCount, as the upper bound.
      If iVfoNo < 1 OrElse iVfoNo > DMRCH_VFO_CNT Then
         Return True
      End If
      Return IsAddressEmpty(VfoAddress(iVfoNo))
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_VfoIsEmpty  261001_110648")
      Return True
   End Function

   Friend Function GetMaxVfoNo() As Integer
      Dim i As Integer
      On Error GoTo ErrHnd
      ' Scans downward, so the first non-empty slot found is the highest; 0 means none are used.
      For i = DMRCH_VFO_CNT To 1 Step -1
         If Not IsVfoEmpty(i) Then
            Return i
         End If
      Next

      Return 0

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_VfoMaxNo  261001_110649")
      Return 0
   End Function

   Friend Function CountUsedVfos() As Integer
      Dim i, iCnt As Integer
      On Error GoTo ErrHnd
      iCnt = 0

      ' Each call rereads every slot from the image; no count is cached.
      For i = 1 To DMRCH_VFO_CNT
         If Not IsVfoEmpty(i) Then
            iCnt = iCnt + 1
         End If
      Next

      Return iCnt

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_VfoUsedCnt  261001_110650")
      Return 0
   End Function

   Friend Function FirstUsedVfoNo() As Integer
      Dim i As Integer
      On Error GoTo ErrHnd

      For i = 1 To DMRCH_VFO_CNT
         If Not IsVfoEmpty(i) Then
            Return i
         End If
      Next

      Return 0

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_VfoFirstNo  261009_234201")
      Return 0
   End Function

   Friend Function FindFirstEmptyVfo() As Integer
      Dim i As Integer
      On Error GoTo ErrHnd

      ' Returns 0 when all DMRCH_VFO_CNT slots are in use.
      For i = 1 To DMRCH_VFO_CNT
         If IsVfoEmpty(i) Then
            Return i
         End If
      Next

      Return 0

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_NewVfo  261001_090900")
      Return 0
   End Function

   Friend Function DeleteVfo(ByVal iVfoNo As Integer) As Boolean
      Dim iAddr As Integer, i As Integer
      On Error GoTo ErrHnd

      If iVfoNo < 1 OrElse iVfoNo > DMRCH_VFO_CNT Then
         Return False
      End If
      ' Refuses to erase the last remaining VFO, so at least one stays in use.
      If CountUsedVfos() <= 1 Then
         Return False
      End If

      iAddr = VfoAddress(iVfoNo)
      ' Filling with &HFF makes IsAddressEmpty see invalid BCD and report the slot empty.
      For i = 0 To RecordLength - 1
         gbytMcuFlash(iAddr + i) = &HFF
      Next

      Return True
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_DelVfo  261001_090901")
      Return False
   End Function

   Friend Function DeleteAllVfos() As Integer
      Dim iCnt, i, j As Integer
      On Error GoTo ErrHnd

      ' The lowest used VFO is kept. Because it stays, each DeleteVfo call below sees at least two
      ' used VFOs and passes its guard, so the returned count matches the slots erased.
      j = FirstUsedVfoNo()
      If j < 1 Then
         Return 0
      End If

      iCnt = 0
      For i = 1 To DMRCH_VFO_CNT
         If i <> j AndAlso Not IsVfoEmpty(i) Then
            DeleteVfo(i)
            iCnt = iCnt + 1
         End If
      Next

      Return iCnt

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_DelAllVfo  261001_090902")
      Return 0
   End Function

#End Region

   ' -----------------------------------
   ' ---   Channel - name
   ' -----------------------------------

   Friend Function GetChannelName(ByVal iChNo As Integer) As String
      On Error GoTo ErrHnd

      ' Channel number is not range checked here.
      Return ReadNameAt(ChannelAddress(iChNo))

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_GetName  261001_090903")
      Return ""
   End Function

   Friend Function SetChannelName(ByVal iChNo As Integer, ByVal strName As String) As Boolean
      On Error GoTo ErrHnd

      Return WriteNameAt(ChannelAddress(iChNo), strName)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_SetName  261001_090904")
      Return False
   End Function

   ' -----------------------------------
   ' ---   Channel (rec)
   ' -----------------------------------

   Friend Function FindMaxChannelNo() As Integer
      Dim i As Integer
      On Error GoTo ErrHnd

      ' Before a successful fit this returns 0 without touching MaxChannelNo.
      If Not IsLoaded Then
         Return 0
      End If

      ' Highest non-empty channel wins; the result is also cached in MaxChannelNo.
      For i = ChannelCount To 1 Step -1
         If Not IsChannelEmpty(i) Then
            MaxChannelNo = i
            Return i
         End If
      Next

      MaxChannelNo = 0
      Return 0

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_MaxChNo  261001_090905")
      Return 0
   End Function

   Friend Function AddChannel() As Integer
      Dim i, iAddr, j As Integer

      On Error GoTo ErrHnd

      If Not IsLoaded Then
         Return 0
      End If

      For i = 1 To ChannelCount
         ' Reuses the lowest empty slot; returns 0 when none is free or the region is not loaded.
         If IsChannelEmpty(i) Then
            iAddr = ChannelAddress(i)

            ' Sets every field to &HFF first, which leaves the DMR flag reading as not DMR.
            For j = 0 To RecordLength - 1
               gbytMcuFlash(iAddr + j) = &HFF
            Next

            ' Writing valid BCD into the receive field is what makes the slot stop reading as
            ' empty.
            WriteFrequency(DMRCH_DEF_FRE_HZ, iAddr + DMRCH_OFF_RX)
            WriteFrequency(DMRCH_DEF_FRE_HZ, iAddr + DMRCH_OFF_TX)

            Return i
         End If
      Next

      Return 0

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_NewChannel  261001_090906")
      Return 0
   End Function

   Friend Function GetChannelRecord(ByVal iChNo As Integer, ByRef bytBuf() As Byte) As Boolean
      On Error GoTo ErrHnd
      ' Requires a loaded region and a number within 1..ChannelCount before copying.
      If Not IsLoaded OrElse iChNo < 1 OrElse iChNo > ChannelCount Then
         Return False
      End If
      Return ReadRecordAt(ChannelAddress(iChNo), bytBuf)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_GetRecBuf  261001_090907")
      Return False
   End Function

   Friend Function SetChannelRecord(ByVal iChNo As Integer, ByRef bytBuf() As Byte) As Boolean
      On Error GoTo ErrHnd
      If Not IsLoaded OrElse iChNo < 1 OrElse iChNo > ChannelCount Then
         Return False
      End If
      Return WriteRecordAt(ChannelAddress(iChNo), bytBuf)

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_SetRecBuf  261001_090908")
      Return False
   End Function

   ' -----------------------------------

   Friend Function CountUsedChannels() As Integer
      Dim i, iCnt As Integer
      On Error GoTo ErrHnd

      iCnt = 0
      For i = 1 To ChannelCount
         If Not IsChannelEmpty(i) Then
            iCnt = iCnt + 1
         End If
      Next

      Return iCnt

ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_UsedCnt  261001_090909")
      Return 0
   End Function

   ' -----------------------------------

   Friend Function DeleteChannel(ByVal iChNo As Integer) As Boolean

      Dim iAddr, i As Integer

      On Error GoTo ErrHnd

      If iChNo < 1 OrElse iChNo > ChannelCount Then
         Return False
      End If

      ' The last used channel cannot be deleted, so at least one stays.
      If CountUsedChannels() <= 1 Then
         Return False
      End If

      iAddr = ChannelAddress(iChNo)

      For i = 0 To RecordLength - 1
         gbytMcuFlash(iAddr + i) = &HFF
      Next

      ' Recomputes the MaxChannelNo cache after erasing.
      FindMaxChannelNo()

      Return True
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_DelChannel  261001_090910")
      Return False
   End Function

   Friend Function RefreshConfig() As Boolean
      On Error GoTo ErrHnd

      ' Only refreshes MaxChannelNo; returns True even when the region is not loaded.
      FindMaxChannelNo()

      Return True
ErrHnd:
      ShowErr("modDmrChannel->DmrChannel_BufToCfg  261001_090911")
      Return False
   End Function

#End Region

End Module
