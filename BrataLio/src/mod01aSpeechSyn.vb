' Builds a packed voice-clip binary and copies a chosen subset of its clips into the shared
' gbytMcuFlash image. Modu01aSpeechSyn_WaveGenBinFile rewrites the bin file named on the form: it
' bumps a counter, stamps a time, fills a random-looking code table, then appends the ADPCM output
' for each .wav file and seals everything with an additive checksum in bytes 0-3.
' Modu01aSpeechSyn_FetchModelUidVoiceData checks that checksum and calls
' Modu01aSpeechSyn_InitCode, which must fill arrgi01ASpeechSyn_VoiceCode before the copy loop
' walks it. The loop then lays the selected clips into a fixed section and a variable section,
' each with a code list, an address table and a 16-byte config block. Each step is logged through
' Modu01aSpeechSyn_SetOpStatus.
Option Strict Off
Option Explicit On
Module mod01aSpeechSyn
	
	''' <summary>
	''' Running sequence number shown in each log entry; it is incremented once per status message
	''' and is not reset anywhere in this module.
	''' </summary>
	Public gi01ASpeechSyn_OpStatusCnt As Integer
	
	Public Const A01_SPEECH_SYN_FIXED_CODE_FIR As Integer = 0
	''' <summary>
	''' Index into arrgi01ASpeechSyn_VoiceCode (2500) where the fetch loop closes the fixed section
	''' and starts the variable one, so entries 0-2499 are fixed and 2500-4999 are variable.
	''' </summary>
	Public Const A01_SPEECH_SYN_VAR_CODE_FIR As Integer = &H9C4
	''' <summary>
	''' Highest code the fetch loop will copy; any list entry above it, including CODE_NONE_FLAG, is
	''' skipped.
	''' </summary>
	Public Const A01_SPEECH_SYN_CODE_MAX As Integer = &H5FFF
	Public Const A01_SPEECH_SYN_CNT_MAX As Integer = 680
	Public Const A01_SPEECH_SYN_CODE_NONE_FLAG As Integer = &HFFFFF
	''' <summary>
	''' Bin file layout: a table of 4-byte little-endian data offsets from &amp;H100 to &amp;H180FF,
	''' i.e. &amp;H18000 / 4 = &amp;H6000 entries for codes 0 to &amp;H5FFF, with clip data starting
	''' immediately after it at &amp;H18100.
	''' </summary>
	Public Const A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR As Integer = &H100
	Public Const A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_LAST As Integer = &H180FF
	Public Const A01_SPEECH_SYN_BIN_FILE_DATA_ADDR_FIR As Integer = &H18100
	Public Const A01_SPEECH_SYN_CODE_ADDR_FIR As Integer = &H0
	''' <summary>
	''' Offsets inside one flash section: the 2-byte code list at 0, the 4-byte address table at
	''' &amp;H550, and the config block at &amp;HFF0. With 680 codes, 680 * 2 = &amp;H550 and
	''' &amp;H550 + 680 * 4 = &amp;HFF0, so the three parts sit back to back.
	''' </summary>
	Public Const A01_SPEECH_SYN_ADDR_ADDR_FIR As Integer = &H550
	Public Const A01_SPEECH_SYN_CFG_ADDR_FIR As Integer = &HFF0
	
	Public Const A01_SPEECH_SYN_FLASH_PAGE_SIZE As Integer = &H1000
	
	''' <summary>
	''' Byte n (0 to 2) of a clip's 3-byte length header is stored XORed with &amp;HA5 + n.
	''' </summary>
	Public Const A01_SPEECH_SYN_DECENC_XOR_DAT As Integer = &HA5
	'编代码用
	Public arrgi01ASpeechSyn_VoiceCode(4999) As Integer
	'编代码
	Public Function Modu01aSpeechSyn_SetOpStatus(ByVal strOpStatus As String) As Boolean
		' Shows the message in the status label, then appends it to the list with a timestamp and
		' sequence number. Selecting the last item keeps the newest entry in view. Returns False
		' through the handler if the form cannot be updated.
		On Error GoTo L0
		frm01aSpeechSyn.lbl01aSpeechSyn_0.Text = strOpStatus
		gi01ASpeechSyn_OpStatusCnt = gi01ASpeechSyn_OpStatusCnt + 1
		frm01aSpeechSyn.lst01aSpeechSyn_0.Items.Add(Now + " -- " + FormatString_Left(CStr(gi01ASpeechSyn_OpStatusCnt), "0", 4) + " : " + strOpStatus)
		frm01aSpeechSyn.lst01aSpeechSyn_0.SelectedItem = frm01aSpeechSyn.lst01aSpeechSyn_0.Items(frm01aSpeechSyn.lst01aSpeechSyn_0.Items.Count - 1)
		Return True
L0: 
		ShowErr("mod01aSpeechSyn->Modu01aSpeechSyn_SetOpStatus")
		Return False
	End Function
	
	''' <summary>
	''' Assembles a little-endian 32-bit value from the four bytes at iBufArr. For example, bytes 00
	''' 81 01 00 give &amp;H18100. A top byte of &amp;H80 or more lands in the sign bit, so the
	''' result is negative. An index past the end is caught by the handler, which returns 0.
	''' </summary>
	Function Modu01aSpeechSyn_FetchBuf32Addr(ByVal iBufArr As Integer, ByVal ParamArray arrbytBuf() As Byte) As Integer
		On Error GoTo L0
		
		Dim bytBuf32 As Integer
		
		bytBuf32 = CInt(arrbytBuf(iBufArr + 0)) << 0
		bytBuf32 = bytBuf32 + (CInt(arrbytBuf(iBufArr + 1)) << 8)
		bytBuf32 = bytBuf32 + (CInt(arrbytBuf(iBufArr + 2)) << 16)
		bytBuf32 = bytBuf32 + (CInt(arrbytBuf(iBufArr + 3)) << 24)
		Modu01aSpeechSyn_FetchBuf32Addr = bytBuf32
		Exit Function
L0: 
		ShowErr("mod01aSpeechSyn->Modu01aSpeechSyn_FetchBuf32Addr")
		Modu01aSpeechSyn_FetchBuf32Addr = 0
	End Function
	
	Public Function Modu01aSpeechSyn_TtsStrToWave(ByVal strSeq As String) As Boolean
		Dim iSpeechSynNum As Integer
		Dim strDirSeq As String
		Dim iWaveFileAddr As Integer
		Dim iCnt As Integer
		
		On Error GoTo L0
		
		Return True
		
L0: 
		ShowErr("mod01aSpeechSyn->Modu01aSpeechSyn_TtsStrToWave")
		Return False
	End Function
	
	Public Function Modu01aSpeechSyn_WaveGenBinFile() As Boolean
		Dim arrgbytSrc() As Byte
		
		' 64 MiB working image (indices 0 to 67108863). The whole output file is assembled here
		' and then trimmed, so a larger total raises an index error that ends in the handler.
		Dim arrgbytDest(67108863) As Byte
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim strDirSuffixPath As String
		Dim objRand As System.Random
		
		On Error GoTo L0
		
		' The same path is read here and overwritten at the end, so header bytes that are not
		' regenerated are carried over from the previous file.
		arrgbytSrc = My.Computer.FileSystem.ReadAllBytes(frm01aSpeechSyn.txt01aSpeechSyn_0.Text)
		
		For i = 0 To UBound(arrgbytSrc)
			arrgbytDest(i) = arrgbytSrc(i)
		Next i
		
		Modu01aSpeechSyn_SetOpStatus("    取出文件:AF2011.lyc")
		' The 16-bit little-endian counter at bytes 4-5 is incremented. For example, &H01FF
		' becomes &H0200, giving byte 4 = 0 and byte 5 = 2. At 65535 the high part becomes 256,
		' which does not fit a Byte, so the assignment raises an error and the handler returns
		' False.
		j = CInt(arrgbytDest(4)) + (CInt(arrgbytDest(5)) << 8)
		j = j + 1
		arrgbytDest(4) = j Mod &H100
		arrgbytDest(5) = j \ &H100
		
		Modu01aSpeechSyn_SetOpStatus("    版本号: " + CStr(j))
		
		' Ticks Mod &H7FFFFFFF always fits the Integer seed. Bytes 6 to &HFF are then randomized.
		objRand = New System.Random(System.DateTime.UtcNow.Ticks Mod &H7FFFFFFF)
		For i = 6 To &HFF
			arrgbytDest(i) = objRand.Next(0, &H10000) Mod 256
		Next i
		Modu01aSpeechSyn_SetOpStatus("    初始化Bin文件的0x00-0xFF的随机数")
		
		' The timestamp is encoded into arrgbyt01A_StrSeqByteBuf, whose element 0 acts as the
		' length. Elements 0 to length*2 are copied to offset 64, where
		' Modu01AUpdate_ByteToStrSeq(64, ...) reads them back. This must follow the random fill
		' above, which also covers offset 64.
		Modu01AUpdate_StrSeqToByte(CStr(Now))
		If arrgbyt01A_StrSeqByteBuf(0) > 1 Then
			For k = 0 To arrgbyt01A_StrSeqByteBuf(0) * 2
				arrgbytDest(64 + k) = arrgbyt01A_StrSeqByteBuf(k)
			Next k
			Modu01aSpeechSyn_SetOpStatus("    Bin文件生成时间: " + Modu01AUpdate_ByteToStrSeq(64, arrgbytDest))
		Else
			Modu01aSpeechSyn_SetOpStatus("    Bin文件生成时间: 时间出错!")
		End If
		
		
		'Init from &H100 to &H180FF
		For i = A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR To A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_LAST
			' Every table entry gets random bytes, but its top byte (offset 3 mod 4, since the
			' table starts at &H100) is redrawn until it is &H81 to &HFF. An entry that no wave
			' overwrites therefore reads as a negative offset.
			If (i Mod 4) < 3 Then
				arrgbytDest(i) = objRand.Next(0, &H10000) Mod 256
			Else
				Do While True
					arrgbytDest(i) = objRand.Next(0, &H10000) Mod 256
					If arrgbytDest(i) > &H80 Then
						Exit Do
					End If
				Loop 
			End If
		Next i
		
		strDirSuffixPath = frm01aSpeechSyn.txt01aSpeechSyn_1.Text
		
		' Fills gstrDirSuffixFileName with the .wav names in the folder. They are used as bare
		' names, both for hex parsing and for concatenation with strDirSuffixPath, so the folder
		' text must already end in a separator.
		Call GetDirSuffixFileName(strDirSuffixPath, ".wav")
		
		If gstrDirSuffixFileName.Count >= 1 Then
			
			Modu01aSpeechSyn_SetOpStatus("    Wave文件数: " + CStr(gstrDirSuffixFileName.Count))
			
			Dim strSeq(gstrDirSuffixFileName.Count - 1) As String
			
			' i is the write cursor in the data area and ends as the total file length.
			i = A01_SPEECH_SYN_BIN_FILE_DATA_ADDR_FIR
			For j = 0 To gstrDirSuffixFileName.Count - 1
				Modu01aSpeechSyn_SetOpStatus("    " + CStr(j + 1) + ": 处理的音频文件名: " + gstrDirSuffixFileName(j))
				' The first four characters of the name, read as hex, give the code. For example,
				' a name starting "0103" gives k = &H103 = 259, so the entry is written at &H100 +
				' 259 * 4 = &H50C. Two files sharing a prefix both append data, but only the later
				' one stays referenced in the table.
				k = Val("&H" + Mid(gstrDirSuffixFileName(j), 1, 4))
				arrgbytDest(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + k * 4 + 0) = i Mod &H100
				arrgbytDest(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + k * 4 + 1) = (i Mod &H10000) \ &H100
				arrgbytDest(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + k * 4 + 2) = (i Mod &H1000000) \ &H10000
				arrgbytDest(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + k * 4 + 3) = i \ &H1000000
				' The encoder leaves its result in arrgbyt01AAdpcm_EncodeOutBuf with the byte
				' count in gi01AAdpcm_EncodeOutBufCnt. That result is copied at the cursor, and
				' the cursor then advances by the count.
				Modu01AWaveAdpcm_Wave8K16BitToAdpcm(True, strDirSuffixPath + gstrDirSuffixFileName(j))
				For iCnt As Integer = 0 To gi01AAdpcm_EncodeOutBufCnt - 1
					arrgbytDest(i + iCnt) = arrgbyt01AAdpcm_EncodeOutBuf(iCnt)
				Next iCnt
				i = i + gi01AAdpcm_EncodeOutBufCnt
			Next j
			
			' ReDim without Preserve clears the array. Bytes 4 onward are copied from the image,
			' while bytes 0-3 are filled with the checksum below.
			ReDim arrgbytSrc(i - 1)
			
			Dim dwFileCheck As Integer
			' The checksum is &H12345678 plus the sum of every byte from offset 4 to the end. It
			' is stored little-endian in bytes 0-3, and the fetch routine recomputes it the same
			' way.
			dwFileCheck = &H12345678
			For j = 4 To i - 1
				arrgbytSrc(j) = arrgbytDest(j)
				dwFileCheck = dwFileCheck + arrgbytSrc(j)
			Next j
			arrgbytSrc(0) = dwFileCheck Mod &H100
			arrgbytSrc(1) = (dwFileCheck Mod &H10000) \ &H100
			arrgbytSrc(2) = (dwFileCheck Mod &H1000000) \ &H10000
			arrgbytSrc(3) = dwFileCheck \ &H1000000
			
			' The False argument replaces the file rather than appending to it.
			My.Computer.FileSystem.WriteAllBytes(frm01aSpeechSyn.txt01aSpeechSyn_0.Text, arrgbytSrc, False)
			Modu01aSpeechSyn_SetOpStatus("    处理完成")
		Else
			Modu01aSpeechSyn_SetOpStatus("    没有Wave文件!")
		End If
		
		Return True
L0: 
		ShowErr("mod01aSpeechSyn->Modu01aSpeechSyn_WaveGenBinFile")
		Return False
	End Function
	Public Function Modu01aSpeechSyn_FetchModelUidVoiceData(ByVal iModel As Integer, ByVal iUidHigh As Integer, ByVal iUidLow As Integer) As Boolean
		Dim bytFile() As Byte
		
		Dim dwFileCheck As Integer 'Check of file
		Dim bSuccess As Boolean 'Is success?
		
		'Index of arr
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		
		'Check config data
		Dim dwCfgCheck As Integer
		Dim dwVoiceNum As Integer
		
		'Config data
		Dim wFlashVoiceHig As Integer
		Dim dwFileLen As Integer
		Dim dwWaveAddr As Integer
		Dim dwDecencBufLen As Integer
		Dim strCodeType As String
		Dim dwFlashAddr As Integer
		Dim dwFlashLen As Integer
		Dim dwCfgAddr As Integer
		Dim strFileName As String
		
		On Error GoTo L0
		
		Modu01aSpeechSyn_SetOpStatus("取出机型UID对应的报号数据:")
		
		Modu01aSpeechSyn_SetOpStatus("    1: 初始化代码")
		' Selects the code list for this model and UID before anything reads
		' arrgi01ASpeechSyn_VoiceCode. Zeros for all three arguments fall back to the configured
		' radio.
		Call Modu01aSpeechSyn_InitCode(iModel, iUidHigh, iUidLow)
		
		' A fixed development path is preferred when present; otherwise the Voice folder under the
		' startup path is used.
		If My.Computer.FileSystem.FileExists("D:\Item\BK4816\语音合成数据\01A单片机\语音合成_转成Bin文件\AF2011.lyc") Then
			strFileName = "D:\Item\BK4816\语音合成数据\01A单片机\语音合成_转成Bin文件\AF2011.lyc"
		Else
			strFileName = Application.StartupPath & "\Voice\AF2011.lyc"
		End If
		Modu01aSpeechSyn_SetOpStatus("    2: 设置Wave的Bin文件的路径: " + strFileName)
		
		bytFile = My.Computer.FileSystem.ReadAllBytes(strFileName)
		Modu01aSpeechSyn_SetOpStatus("    3: 取出文件:AF2011.lyc到缓冲区bytFile")
		
		' Uses the same sum as the generator. On a mismatch nothing in gbytMcuFlash is touched and
		' the function returns False.
		dwFileCheck = &H12345678
		For i = 4 To UBound(bytFile)
			dwFileCheck = dwFileCheck + bytFile(i)
		Next i
		If (bytFile(0) = (dwFileCheck Mod &H100)) And (bytFile(1) = ((dwFileCheck Mod &H10000) \ &H100)) And (bytFile(2) = ((dwFileCheck Mod &H1000000) \ &H10000)) And (bytFile(3) = (dwFileCheck \ &H1000000)) Then
			Modu01aSpeechSyn_SetOpStatus("        3.1: 文件:AF2011.lyc校验通过!")
			Modu01aSpeechSyn_SetOpStatus("             Bin文件生成时间: " + Modu01AUpdate_ByteToStrSeq(64, bytFile))
			frm01aSpeechSyn.lbl01aSpeechSyn_1.Text = "BIN文件次数版本: " + CStr(CInt(bytFile(4)) + (CInt(bytFile(5)) << 8)) + "   生成时间: " + Modu01AUpdate_ByteToStrSeq(64, bytFile)
			bSuccess = True
		Else
			Modu01aSpeechSyn_SetOpStatus("        3.1: 文件:AF2011.lyc校验失败!")
			bSuccess = False
		End If
		
		If bSuccess = True Then
			' Sets the whole span from the fixed section start through the variable config end to
			' &HFF, so unused list slots and the spare config bytes 10-11 read as &HFF.
			For i = giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A To giSPEECH_SYN_VAR_CONFIG_LAST_01A
				gbytMcuFlash(i) = &HFF
			Next i
			Modu01aSpeechSyn_SetOpStatus("    4: 初始化:固定语音:代号/可变语音:代号为0xFF")
		End If
		
		If bSuccess = True Then
			Modu01aSpeechSyn_SetOpStatus("    5: 取出报号数据")
			
			strCodeType = "固定"
			
			dwVoiceNum = 0
			' Fixed section cursors: the code list at the section start, the address table at
			' +&H550, and clip data just past the variable config area.
			dwFlashAddr = giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CODE_ADDR_FIR
			dwCfgAddr = giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_ADDR_ADDR_FIR
			dwWaveAddr = giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1
			
			' Only entries at or below CODE_MAX produce output, and they are packed in order. The
			' nth selected code therefore sits at list offset 2n and its address at table offset
			' 4n, whatever its index in the array.
			For i = 0 To UBound(arrgi01ASpeechSyn_VoiceCode)
				
				' On reaching index 2500, the fixed section's config block is completed: +0..3
				' data start, +4..7 current data end, +8..9 clip count.
				If i = A01_SPEECH_SYN_VAR_CODE_FIR Then
					'Save fixed voice config data
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 0) = (giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1) Mod &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 1) = ((giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1) Mod &H10000) \ &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 2) = ((giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1) Mod &H1000000) \ &H10000
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 3) = (giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1) \ &H1000000
					Modu01aSpeechSyn_SetOpStatus("      ######----------固定语音的语音数据起始地址:" + FormatString_Left(Hex(giSPEECH_SYN_VAR_CONFIG_LAST_01A + 1), "0", 8) + "----------######")
					
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 4) = dwWaveAddr Mod &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 5) = (dwWaveAddr Mod &H10000) \ &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 6) = (dwWaveAddr Mod &H1000000) \ &H10000
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 7) = dwWaveAddr \ &H1000000
					Modu01aSpeechSyn_SetOpStatus("      ######----------固定语音的语音数据结束地址:" + FormatString_Left(Hex(dwWaveAddr), "0", 8) + "----------######")
					
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 8) = dwVoiceNum Mod &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 9) = (dwVoiceNum Mod &H10000) \ &H100
					Modu01aSpeechSyn_SetOpStatus("      ######----------固定语音的个数:" + FormatString_Left(Hex(dwVoiceNum), "0", 4) + "----------######")
					
					dwFileCheck = 0
					' Sums section bytes 0 to &HFFB (the code list, address table and first 12
					' config bytes), each XORed with the low 8 bits of its offset; for example,
					' the byte at offset &H101 is XORed with 1. The sum goes to config +12..15.
					For j = 0 To A01_SPEECH_SYN_CFG_ADDR_FIR + 12 - 1
						dwFileCheck = dwFileCheck + (gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + j) Xor (j Mod &H100))
					Next j
					
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 12) = dwFileCheck Mod &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 13) = (dwFileCheck Mod &H10000) \ &H100
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 14) = (dwFileCheck Mod &H1000000) \ &H10000
					gbytMcuFlash(giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 15) = dwFileCheck \ &H1000000
					Modu01aSpeechSyn_SetOpStatus("      ######----------固定语音的语音数据校验值:" + FormatString_Left(Hex(dwFileCheck), "0", 8) + "----------######")
					
					
					strCodeType = "可变"
					
					' Resets the count and list cursors for the variable section. Its data start
					' is stored at config +0..3.
					dwVoiceNum = 0
					dwFlashAddr = giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CODE_ADDR_FIR
					dwCfgAddr = giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_ADDR_ADDR_FIR
					dwWaveAddr = (dwWaveAddr + A01_SPEECH_SYN_FLASH_PAGE_SIZE) \ A01_SPEECH_SYN_FLASH_PAGE_SIZE * A01_SPEECH_SYN_FLASH_PAGE_SIZE
					Modu01aSpeechSyn_SetOpStatus("      ######----------从固定语音切到可变语音!----------######")
					
					gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 0) = dwWaveAddr Mod &H100
					gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 1) = (dwWaveAddr Mod &H10000) \ &H100
					gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 2) = (dwWaveAddr Mod &H1000000) \ &H10000
					gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 3) = dwWaveAddr \ &H1000000
					Modu01aSpeechSyn_SetOpStatus("      ######----------可变语音的语音数据起始地址:" + FormatString_Left(Hex(dwWaveAddr), "0", 8) + "----------######")
					
				End If
				
				If arrgi01ASpeechSyn_VoiceCode(i) <= A01_SPEECH_SYN_CODE_MAX Then
					gbytMcuFlash(dwFlashAddr + 0) = arrgi01ASpeechSyn_VoiceCode(i) Mod &H100
					gbytMcuFlash(dwFlashAddr + 1) = (arrgi01ASpeechSyn_VoiceCode(i) Mod &H10000) \ &H100
					dwFlashAddr = dwFlashAddr + 2
					Modu01aSpeechSyn_SetOpStatus("        -------------" + strCodeType + "序号: " + CStr(dwVoiceNum) + "-------------")
					Modu01aSpeechSyn_SetOpStatus("        5.1: 保存声音代号: " + FormatString_Left(Hex(arrgi01ASpeechSyn_VoiceCode(i)), "0", 4))
					dwVoiceNum = dwVoiceNum + 1
					
					gbytMcuFlash(dwCfgAddr + 0) = dwWaveAddr Mod &H100
					gbytMcuFlash(dwCfgAddr + 1) = (dwWaveAddr Mod &H10000) \ &H100
					gbytMcuFlash(dwCfgAddr + 2) = (dwWaveAddr Mod &H1000000) \ &H10000
					gbytMcuFlash(dwCfgAddr + 3) = dwWaveAddr \ &H1000000
					
					dwCfgAddr = dwCfgAddr + 4
					Modu01aSpeechSyn_SetOpStatus("        5.2: 保存声音地址: " + FormatString_Left(Hex(dwWaveAddr), "0", 8) & "")
					
					' The file's table entry for this code gives the clip's file offset; for code
					' 3 it is read from bytes &H10C to &H10F. A code with no wave still has random
					' table bytes whose top byte is above &H80, so the offset is negative and the
					' next read raises an error that ends in the handler.
					dwDecencBufLen = (CInt(bytFile(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + arrgi01ASpeechSyn_VoiceCode(i) * 4 + 0)) << 0) + (CInt(bytFile(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + arrgi01ASpeechSyn_VoiceCode(i) * 4 + 1)) << 8) + (CInt(bytFile(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + arrgi01ASpeechSyn_VoiceCode(i) * 4 + 2)) << 16) + (CInt(bytFile(A01_SPEECH_SYN_BIN_FILE_CODE_ADDR_FIR + arrgi01ASpeechSyn_VoiceCode(i) * 4 + 3)) << 24)
					Modu01aSpeechSyn_SetOpStatus("        5.3: 取出BIN文件的数据地址: " + FormatString_Left(Hex(dwDecencBufLen), "0", 8))
					
					' Decodes the 24-bit length. For example, stored bytes &H25 &HA7 &HA7 XOR &HA5
					' &HA6 &HA7 give &H80, &H01 and &H00, so the length is &H180 and 387 bytes are
					' copied, including the still-encoded header.
					dwFileLen = (bytFile(dwDecencBufLen + 0) Xor &HA5) + ((bytFile(dwDecencBufLen + 1) Xor (A01_SPEECH_SYN_DECENC_XOR_DAT + 1)) << 8) + ((bytFile(dwDecencBufLen + 2) Xor (A01_SPEECH_SYN_DECENC_XOR_DAT + 2)) << 16)
					Modu01aSpeechSyn_SetOpStatus("        5.4: 取出BIN文件的声音数据个数: " + FormatString_Left(Hex(dwFileLen), "0", 6))
					
					' If the clip would reach giSPEECH_SYN_ADDR_LAST_01A, the loop stops with
					' False. Clips already copied stay in the buffer, and the closing config write
					' is skipped.
					If (dwWaveAddr + dwFileLen + 3) >= giSPEECH_SYN_ADDR_LAST_01A Then
						bSuccess = False
						Modu01aSpeechSyn_SetOpStatus("        5.5: 语音数据的地址超出范围: " + FormatString_Left(Hex(dwWaveAddr + dwFileLen + 3), "0", 8))
						Exit For
					End If
					
					For k = 0 To dwFileLen + 3 - 1
						gbytMcuFlash(dwWaveAddr + k) = bytFile(dwDecencBufLen + k)
					Next k
					' The next clip starts directly after this one, with no padding.
					dwWaveAddr = dwWaveAddr + dwFileLen + 3
					Modu01aSpeechSyn_SetOpStatus("        5.5: 取出BIN文件的声音数据到McuFlash缓冲区中: 第3个数据:" + HexFormat(bytFile(dwDecencBufLen + 3)) + " 第4个数据:" + HexFormat(bytFile(dwDecencBufLen + 4)))
					
				End If
			Next i
		End If
		
		If bSuccess = True Then
			' Completes the variable config block with the same layout and the same offset-XOR
			' checksum as the fixed block.
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 4) = dwWaveAddr Mod &H100
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 5) = (dwWaveAddr Mod &H10000) \ &H100
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 6) = (dwWaveAddr Mod &H1000000) \ &H10000
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 7) = dwWaveAddr \ &H1000000
			Modu01aSpeechSyn_SetOpStatus("      ######----------可变语音的语音数据结束地址:" + FormatString_Left(Hex(dwWaveAddr), "0", 8) + "----------######")
			
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 8) = dwVoiceNum Mod &H100
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 9) = (dwVoiceNum Mod &H10000) \ &H100
			Modu01aSpeechSyn_SetOpStatus("      ######----------可变语音的个数:" + FormatString_Left(Hex(dwVoiceNum), "0", 4) + "----------######")
			
			dwFileCheck = 0
			For j = 0 To A01_SPEECH_SYN_CFG_ADDR_FIR + 12 - 1
				dwFileCheck = dwFileCheck + (gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + j) Xor (j Mod &H100))
			Next j
			
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 12) = dwFileCheck Mod &H100
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 13) = (dwFileCheck Mod &H10000) \ &H100
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 14) = (dwFileCheck Mod &H1000000) \ &H10000
			gbytMcuFlash(giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A + A01_SPEECH_SYN_CFG_ADDR_FIR + 15) = dwFileCheck \ &H1000000
			Modu01aSpeechSyn_SetOpStatus("      ######----------可变语音的语音数据校验值:" + FormatString_Left(Hex(dwFileCheck), "0", 8) + "----------######")
			
			Modu01aSpeechSyn_SetOpStatus("    取出机型UID对应的报号数据:成功!")
		Else
			Modu01aSpeechSyn_SetOpStatus("    取出机型UID对应的报号数据:失败!")
		End If
		
		' The error path returns False as well, after reporting the failure.
		Return bSuccess
L0: 
		ShowErr("mod01aSpeechSyn->Modu01aSpeechSyn_FetchModelUidVoiceData")
		Modu01aSpeechSyn_FetchModelUidVoiceData = False
	End Function
	
	' -------------------------------------------------------------------------------
	' 函数名：Modu01aSpeechSyn_InitCode
	' -------------------------------------------------------------------------------
	Public Function Modu01aSpeechSyn_InitCode(ByVal iModel As Integer, ByVal iUidHigh As Integer, ByVal iUidLow As Integer) As Boolean
		' Resets the shared list to the none flag, then marks selected codes at indices equal to
		' their own values. Without a matching model and UID the list stays empty, so the fetch
		' writes no clips and both sections have a count of 0. Errors return False without a
		' message.
		On Error GoTo L0
		
		Dim k As Integer
		
		If iModel = 0 And iUidHigh = 0 And iUidLow = 0 Then
			iModel = gi_RADIO_MODEL
			iUidHigh = gbytRadioIdHigh_Cfg
			iUidLow = gbytRadioIdLow_Cfg
		End If
		
		' Clearing first keeps a previous selection from carrying into this one.
		For k = 0 To UBound(arrgi01ASpeechSyn_VoiceCode)
			arrgi01ASpeechSyn_VoiceCode(k) = A01_SPEECH_SYN_CODE_NONE_FLAG
		Next k
		
		' Only the low 6 bits of the low UID are compared, so &H51 and &H91 both match &H11. The
		' 67 codes set here all sit below index 2500, so they all go to the fixed section.
		If iModel = 120 And iUidHigh = &H11 And (iUidLow And &H3F) = &H11 Then
			arrgi01ASpeechSyn_VoiceCode(0) = 0
			arrgi01ASpeechSyn_VoiceCode(1) = 1
			arrgi01ASpeechSyn_VoiceCode(2) = 2
			arrgi01ASpeechSyn_VoiceCode(3) = 3
			arrgi01ASpeechSyn_VoiceCode(4) = 4
			arrgi01ASpeechSyn_VoiceCode(5) = 5
			arrgi01ASpeechSyn_VoiceCode(6) = 6
			arrgi01ASpeechSyn_VoiceCode(7) = 7
			arrgi01ASpeechSyn_VoiceCode(8) = 8
			arrgi01ASpeechSyn_VoiceCode(9) = 9
			arrgi01ASpeechSyn_VoiceCode(10) = 10
			arrgi01ASpeechSyn_VoiceCode(11) = 11
			arrgi01ASpeechSyn_VoiceCode(12) = 12
			arrgi01ASpeechSyn_VoiceCode(13) = 13
			arrgi01ASpeechSyn_VoiceCode(14) = 14
			arrgi01ASpeechSyn_VoiceCode(15) = 15
			arrgi01ASpeechSyn_VoiceCode(16) = 16
			arrgi01ASpeechSyn_VoiceCode(17) = 17
			arrgi01ASpeechSyn_VoiceCode(18) = 18
			arrgi01ASpeechSyn_VoiceCode(19) = 19
			arrgi01ASpeechSyn_VoiceCode(20) = 20
			arrgi01ASpeechSyn_VoiceCode(21) = 21
			arrgi01ASpeechSyn_VoiceCode(22) = 22
			arrgi01ASpeechSyn_VoiceCode(23) = 23
			arrgi01ASpeechSyn_VoiceCode(24) = 24
			arrgi01ASpeechSyn_VoiceCode(25) = 25
			arrgi01ASpeechSyn_VoiceCode(26) = 26
			arrgi01ASpeechSyn_VoiceCode(27) = 27
			arrgi01ASpeechSyn_VoiceCode(28) = 28
			arrgi01ASpeechSyn_VoiceCode(56) = 56
			arrgi01ASpeechSyn_VoiceCode(57) = 57
			arrgi01ASpeechSyn_VoiceCode(58) = 58
			arrgi01ASpeechSyn_VoiceCode(59) = 59
			arrgi01ASpeechSyn_VoiceCode(256) = 256
			arrgi01ASpeechSyn_VoiceCode(257) = 257
			arrgi01ASpeechSyn_VoiceCode(258) = 258
			arrgi01ASpeechSyn_VoiceCode(259) = 259
			arrgi01ASpeechSyn_VoiceCode(260) = 260
			arrgi01ASpeechSyn_VoiceCode(261) = 261
			arrgi01ASpeechSyn_VoiceCode(262) = 262
			arrgi01ASpeechSyn_VoiceCode(263) = 263
			arrgi01ASpeechSyn_VoiceCode(264) = 264
			arrgi01ASpeechSyn_VoiceCode(265) = 265
			arrgi01ASpeechSyn_VoiceCode(266) = 266
			arrgi01ASpeechSyn_VoiceCode(267) = 267
			arrgi01ASpeechSyn_VoiceCode(268) = 268
			arrgi01ASpeechSyn_VoiceCode(269) = 269
			arrgi01ASpeechSyn_VoiceCode(270) = 270
			arrgi01ASpeechSyn_VoiceCode(271) = 271
			arrgi01ASpeechSyn_VoiceCode(272) = 272
			arrgi01ASpeechSyn_VoiceCode(273) = 273
			arrgi01ASpeechSyn_VoiceCode(274) = 274
			arrgi01ASpeechSyn_VoiceCode(275) = 275
			arrgi01ASpeechSyn_VoiceCode(276) = 276
			arrgi01ASpeechSyn_VoiceCode(277) = 277
			arrgi01ASpeechSyn_VoiceCode(278) = 278
			arrgi01ASpeechSyn_VoiceCode(279) = 279
			arrgi01ASpeechSyn_VoiceCode(280) = 280
			arrgi01ASpeechSyn_VoiceCode(281) = 281
			arrgi01ASpeechSyn_VoiceCode(282) = 282
			arrgi01ASpeechSyn_VoiceCode(283) = 283
			arrgi01ASpeechSyn_VoiceCode(284) = 284
			arrgi01ASpeechSyn_VoiceCode(285) = 285
			arrgi01ASpeechSyn_VoiceCode(312) = 312
			arrgi01ASpeechSyn_VoiceCode(313) = 313
			arrgi01ASpeechSyn_VoiceCode(314) = 314
			arrgi01ASpeechSyn_VoiceCode(315) = 315
		End If
		
		Return True
L0: 
		Return False
	End Function
End Module
