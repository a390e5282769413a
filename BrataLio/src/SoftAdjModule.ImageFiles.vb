' Loads, creates, saves and cross-stamps radio flash image files held in the shared FlashImage and
' FlashVerifyImage buffers. LoadFileIntoBuffer decodes a file into FlashVerifyImage by one of
' several model-specific schemes: password decryption, authenticated decryption, or
' checksum-verified byte transforms. LoadImageFile copies that result into FlashImage and reloads
' parameters. CreateNewFile and OpenImageFile wrap it with template selection, file dialogs and
' status-bar updates. SaveImageFile writes FlashImage out after ValidateSameFileFlag has stamped
' the DMR0 same-file flag into it, and OverwriteSameTypeFiles reuses the loader to scan a folder
' and rewrite qualifying files, overwriting FlashVerifyImage as it goes.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms

Partial Module SoftAdjModule
	
	''' <summary>
	''' Page size added into the buffer size that LoadFileIntoBuffer allocates in its generic
	''' branch.
	''' </summary>
	Public Const giFLASH_PAGE_ROWS As Integer = 4096
	
	
	'/**************************************************************************
	'*
	'*   Name: Function CreateNewFile(ByVal bHintNew As Boolean, ByVal bOpenCompanyInitFile As Boolean) As Boolean
	'*
	'*   Parameters:
	'*      bHintNew
	'*      bOpenCompanyInitFile - True=CompanyInitFile
	'*
	'***************************************************************************/
	Public Function CreateNewFile(ByVal bHintNew As Boolean, ByVal bOpenCompanyInitFile As Boolean) As Boolean
		
		' Defaults to OK so that, when no prompt is shown, the test below passes only through its
		' bHintNew = False term.
		Dim ret As System.Windows.Forms.DialogResult
		ret = System.Windows.Forms.DialogResult.OK
		
		Dim strFilePath As String
		
		On Error GoTo PROC_ERR
		CreateNewFile = False
		
		If bHintNew = True Then
			' Asks for confirmation with No as the default button; any answer but Yes leaves the
			' current image untouched and only refreshes the display.
			ret = MsgBox(StringTable.Texts(64), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, StringTable.Texts(70))
		End If
		If ret = System.Windows.Forms.DialogResult.Yes Or bHintNew = False Then
			' The file type comes from the connected device's model number and is applied before
			' any template path is built, since every path below embeds FileTypeId.
			ProgramSession.FileTypeId = DeviceId.ModelNumber
			RadioHelpers.ApplyModel(ProgramSession.FileTypeId)
			
			If bOpenCompanyInitFile = True Then
				strFilePath = System.Windows.Forms.Application.StartupPath & "\Data\CompanyInitFile_" & ProgramSession.FileTypeId & "." & ByteCodec.GetDatExtension(DeviceId.ModelNumber)
			Else
				Dim strFilePath2 As String
				' For language 3 the English-suffixed blank template is tried first, falling back
				' to the plain blank template when it is missing.
				If StringTable.LanguageId = 3 Then
					strFilePath2 = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & "_Eng.de" & DeviceId.ModelNumber
					strFilePath = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & "_Eng." & ByteCodec.GetDatExtension(DeviceId.ModelNumber)
					If Not System.IO.File.Exists(strFilePath) Then
						strFilePath = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & "." & ByteCodec.GetDatExtension(DeviceId.ModelNumber)
					End If
				Else
					strFilePath2 = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & ".de" & DeviceId.ModelNumber
					strFilePath = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & "." & ByteCodec.GetDatExtension(DeviceId.ModelNumber)
				End If
				' A template whose extension is ".de" followed by the model number takes
				' precedence over both dat-extension choices whenever it exists.
				If System.IO.File.Exists(strFilePath2) Then
					strFilePath = strFilePath2
				End If
			End If
			' If no template exists, nothing is loaded and the function returns False without a
			' message.
			If System.IO.File.Exists(strFilePath) Then
				' bHintNew is passed as bShow, so the config form and startup sequence are
				' refreshed only when the user was prompted.
				CreateNewFile = LoadImageFile(strFilePath, bHintNew)
				If CreateNewFile Then
					RadioMain.StatusBarPathText = RadioMain.CurrentFilePaths(0) & "    "
					frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) & "    "
					frmAdjMode.lblAdjMode_8.Text = RadioMain.CurrentFilePaths(0)
					frmMultiMain.tstatusReady.Text = StringTable.Texts(61)
					frmMultiMain.tstatusFilePath.Text = StringTable.Texts(43) & strFilePath & "    "
					BuildVersionInfo()
					' The dealer code byte is read at a model-specific offset below
					' DealerCodeAddress: 224 + 15 = 239 bytes for LYCG003, 11 bytes for every
					' other model.
					If ChannelParameters.ModelCode = "LYCG003" Then
						ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 224 - 15 + 0))
					Else
						ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 11 + 0))
					End If
					
					' A copy of the first BufferLimit bytes is kept in CompanyInitBuffer, and
					' CompanyInitLoaded is set to mark it.
					If bOpenCompanyInitFile = True Then
						CompanyInitLoaded = True
						Dim ldwAddr As Integer
						For ldwAddr = 0 To BufferLimit - 1
							CompanyInitBuffer(ldwAddr) = FlashImage(ldwAddr)
						Next ldwAddr
					End If
				Else
					frmMultiMain.tstatusReady.Text = StringTable.Texts(45) & "1"
					MsgBox(StringTable.Texts(45) & "2", MsgBoxStyle.Critical, StringTable.Texts(70))
				End If
			End If
		End If
		
		' Runs on every exit path, including a declined prompt and, again, in the error handler.
		ProductFileSetup.RefreshDisplay()
		
		Exit Function
PROC_ERR: 
		ErrorHint.ShowErrorHint("modSoftAdj->DpmrNewFile  260528_213705")
		CreateNewFile = False
		ProductFileSetup.RefreshDisplay()
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: Function OpenImageFile(ByVal strFilePath As String) As Boolean
	'*
	'*   Parameters:
	'*      strFilePath - Path
	'*
	'*   Return Value:
	'*      Boolean - True  , False 
	'*
	'***************************************************************************/
	Public Function OpenImageFile(ByVal strFilePath As String) As Boolean
		
		Dim oDialog As New OpenFileDialog
		
		On Error GoTo PROC_ERR
		OpenImageFile = False
		
		Dim boolHasFilePath As Boolean
		' An existing path is opened directly without a dialog; in that case CurrentFilePaths(0)
		' and the SaveFileAddr ini entry are left unchanged.
		If System.IO.File.Exists(strFilePath) Then
			boolHasFilePath = True
		Else
			boolHasFilePath = False
		End If
		
		If Not boolHasFilePath Then
			With oDialog
				.Filter = ProgramSession.FileFilter
				.FilterIndex = 1
				' Start folder: the directory of the current file if one is open, else of the
				' default path, falling back to the desktop when that path exists neither as file
				' nor folder.
				If RadioMain.CurrentFilePaths(0) = "" Then
					If System.IO.File.Exists(ProgramSession.DefaultFilePath) Or System.IO.Directory.Exists(ProgramSession.DefaultFilePath) Then
						.InitialDirectory = System.IO.Path.GetDirectoryName(ProgramSession.DefaultFilePath)
					Else
						.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
					End If
				Else
					If System.IO.File.Exists(RadioMain.CurrentFilePaths(0)) Or System.IO.Directory.Exists(RadioMain.CurrentFilePaths(0)) Then
						.InitialDirectory = System.IO.Path.GetDirectoryName(RadioMain.CurrentFilePaths(0))
					Else
						.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
					End If
				End If
				.Multiselect = False
				.ReadOnlyChecked = False
				.ShowReadOnly = False
			End With
		End If
		
		Dim doOpen As Boolean
		doOpen = False
		If boolHasFilePath Then
			doOpen = True
		Else
			If oDialog.ShowDialog() = DialogResult.OK Then
				doOpen = True
			End If
		End If
		If doOpen = True Then
			Dim FileNames() As String
			If boolHasFilePath Then
				ReDim Preserve FileNames(0)
				FileNames(0) = strFilePath
			Else
				FileNames = oDialog.FileNames
				' Keeps only the first selected name; Multiselect is off, so one name is expected.
				ReDim Preserve FileNames(0)
				' The chosen path is persisted to the Config section only when it differs from the
				' current one.
				If RadioMain.CurrentFilePaths(0) <> FileNames(0) Then
					IniFile.WriteIniValue("Config", "SaveFileAddr", FileNames(0))
				End If
				RadioMain.CurrentFilePaths(0) = FileNames(0)
			End If
			
			Dim strFilePathToOpen As String = FileNames(0)
			' bShow is True here, so the config form and startup sequence are always refreshed on
			' success.
			OpenImageFile = LoadImageFile(strFilePathToOpen, True)
			If OpenImageFile Then
				RadioMain.StatusBarPathText = strFilePathToOpen & "    "
				frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & strFilePathToOpen & "    "
				frmAdjMode.lblAdjMode_8.Text = strFilePathToOpen
				frmMultiMain.tstatusReady.Text = StringTable.Texts(61)
				frmMultiMain.tstatusFilePath.Text = StringTable.Texts(43) & strFilePathToOpen & "    "
				BuildVersionInfo()
				' When cell copy is enabled, the radio info list is emptied after a successful
				' load.
				If ChannelParameters.EnableCellCopy Then
					frmRadioInfo.listboxRadioInfo_1.Items.Clear()
				End If
				' LYCG003 additionally processes the voice-name queue and registers the loaded
				' image with the firmware upgrader.
				If ChannelParameters.ModelCode = "LYCG003" Then
					ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 224 - 15 + 0))
					VoiceChipManager.ProcessNameQueue()
					FirmwareUpgrader.RegisterL24Image()
				Else
					ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 11 + 0))
				End If
				If ChannelParameters.EnableChannelLoad Then
					ReportBuilder.Build()
				End If
			Else
				frmMultiMain.tstatusReady.Text = StringTable.Texts(45) & "3"
				MsgBox(StringTable.Texts(45) & "4", MsgBoxStyle.Critical, StringTable.Texts(70))
			End If
		End If
		
		' The dialog is disposed on both the normal and error paths, even when it was never shown.
		oDialog.Dispose()
		
		Exit Function
PROC_ERR: 
		oDialog.Dispose()
		ErrorHint.ShowErrorHint("modSoftAdj->DpmrOpenFile")
		OpenImageFile = False
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: ValidateSameFileFlag() As Boolean
	'*
	'*   Return Value:
	'*      Boolean - True,  False
	'*
	'***************************************************************************/
	Public Function ValidateSameFileFlag() As Boolean
		
		Dim strFlag As String = ""
		' Only DMR0 images carry the same-file flag; every other model passes without changes.
		If ChannelParameters.ModelCode <> "DMR0" Then
			ValidateSameFileFlag = True
			Exit Function
		End If
		If ReadSameFileFlag(strFlag) = False Then
			MsgBox(StringTable.Texts(3261), MsgBoxStyle.Exclamation, StringTable.Texts(70))
			ValidateSameFileFlag = False
			Exit Function
		End If
		' The result is that of ApplySameFileFlag, which writes the flag's four bytes into
		' FlashImage.
		ValidateSameFileFlag = ApplySameFileFlag(strFlag)
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: Function ReadSameFileFlag(ByRef strFlag As String) As Boolean
	'*
	'*   Parameters:
	'*      String - strFlag
	'*
	'***************************************************************************/
	Public Function ReadSameFileFlag(ByRef strFlag As String) As Boolean
		
		' Reads DMR_SameFileFlag from the DMR_ExtSet ini section into the ByRef argument; the
		' value "Error" and an empty string both count as missing, though strFlag still holds what
		' was read.
		strFlag = IniFile.ReadIniValue("DMR_ExtSet", "DMR_SameFileFlag")
		If strFlag = "Error" Or strFlag = "" Then
			ReadSameFileFlag = False
		Else
			ReadSameFileFlag = True
		End If
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: Function ParseSameFileFlag(ByVal strFlag As String, _
	'*                               ByRef iAddr As Integer, _
	'*                               ByRef arrbytBuf As Byte()) As Boolean
	'*
	'*   Parameters:
	'*      strFlag
	'*      iAddr
	'*      arrbytBuf
	'*
	'***************************************************************************/
	Public Function ParseSameFileFlag(ByVal strFlag As String, ByRef iAddr As Integer, ByRef arrbytBuf() As Byte) As Boolean
		
		Dim lAddr As Integer
		Dim ldwLoopCount As Integer
		Dim lresult As Boolean
		
		Dim largArrbyt(3) As Byte
		
		ParseSameFileFlag = True
		
		lresult = True
		' Expected layout, 17 characters: eight hex digits of address, "_" at position 9, then
		' four two-digit hex bytes. For example "0001A2F0_11223344" gives address &H1A2F0 and
		' bytes &H11, &H22, &H33, &H44.
		If Len(strFlag) <> 17 Then lresult = False
		If Mid(strFlag, 9, 1) <> "_" Then lresult = False
		
		If lresult Then
			' The address is parsed with &HFFFFFF passed as the limit, each byte below with &HFF.
			lresult = ByteCodec.TryParseHex(Mid(strFlag, 1, 8), lAddr, &HFFFFFF)
			If lresult Then
				iAddr = lAddr
			End If
		End If
		' Once any step fails, lresult stays False and the remaining parses are skipped.
		For ldwLoopCount = 0 To 3
			If lresult Then
				lresult = ByteCodec.TryParseHex(Mid(strFlag, 10 + ldwLoopCount * 2, 2), lAddr, &HFF)
				If lresult Then largArrbyt(ldwLoopCount) = lAddr
			End If
		Next ldwLoopCount
		' On failure iAddr may already hold the parsed address, but arrbytBuf is left unchanged.
		If lresult = False Then
			ParseSameFileFlag = False
			Exit Function
		End If
		
		' The four bytes are handed over in one assignment only after all of them parsed.
		arrbytBuf = largArrbyt
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: Function ApplySameFileFlag(ByVal strFlag As String) As Boolean
	'*
	'*   Parameters:
	'*      strFlag
	'*
	'***************************************************************************/
	Public Function ApplySameFileFlag(ByVal strFlag As String) As Boolean
		
		Dim lAddr As Integer
		Dim larrbytBuf() As Byte = Nothing
		
		Dim ldwLoopCount As Integer
		
		On Error GoTo PROC_ERR
		
		' With no image loaded there is nothing to stamp, and this counts as success.
		If FlashImage Is Nothing Then Return True
		
		If Not ParseSameFileFlag(strFlag, lAddr, larrbytBuf) Then
			MsgBox(StringTable.Texts(3261) & " [" & strFlag & "]", MsgBoxStyle.Exclamation, StringTable.Texts(70))
			ApplySameFileFlag = False
			Exit Function
		End If
		' All four bytes must fit: for a 1000-byte image the highest accepted address is 996,
		' since 996 + 3 = 999 = Length - 1.
		If lAddr + 3 > FlashImage.Length - 1 Then
			MsgBox(StringTable.Texts(3261) & " [" & strFlag & "]", MsgBoxStyle.Exclamation, StringTable.Texts(70))
			ApplySameFileFlag = False
			Exit Function
		End If
		' Overwrites FlashImage in place; a save that follows writes the flag out with the image.
		For ldwLoopCount = 0 To 3
			FlashImage(lAddr + ldwLoopCount) = larrbytBuf(ldwLoopCount)
		Next ldwLoopCount
		
		ApplySameFileFlag = True
		
		Exit Function
PROC_ERR: 
		ErrorHint.ShowErrorHint("modSoftAdj->DmrSameFileFlag_SetDatBuf 260917_221851")
		ApplySameFileFlag = False
		
	End Function
	
	'/**************************************************************************
	'*
	'*   Name: Function OverwriteSameTypeFiles(ByVal strDir As String) As Boolean
	'*
	'*   Parameters:
	'*      strDir
	'*
	'*   Return Value:
	'*      Boolean - True,  False
	'*
	'***************************************************************************/
	Public Function OverwriteSameTypeFiles(ByVal strDir As String, Optional ByVal strSkipSubDir As String = "") As Boolean
		
		Dim strFlag As String = ""
		Dim lAddr As Integer
		Dim arrbytBuf() As Byte = Nothing
		Dim arrstrFilePath() As String
		Dim strFilePath As String
		Dim iLoopCount As Integer
		Dim iCount_Set As Integer, iCount_NotChange As Integer, iCount_Fail As Integer
		
		' Non-DMR0 models and a missing folder both return True without touching any file.
		If ChannelParameters.ModelCode <> "DMR0" Then
			OverwriteSameTypeFiles = True
			Exit Function
		End If
		
		If System.IO.Directory.Exists(strDir) = False Then
			OverwriteSameTypeFiles = True
			Exit Function
		End If
		
		If ReadSameFileFlag(strFlag) = False Then
			MsgBox(StringTable.Texts(3261), MsgBoxStyle.Exclamation, StringTable.Texts(70))
			OverwriteSameTypeFiles = False
			Exit Function
		End If
		
		' Parsed here as well because lAddr and arrbytBuf are needed to compare each file below;
		' ApplySameFileFlag parses the string again on its own.
		If ParseSameFileFlag(strFlag, lAddr, arrbytBuf) = False Then
			MsgBox(StringTable.Texts(3261) & " [" & strFlag & "]", MsgBoxStyle.Exclamation, StringTable.Texts(70))
			OverwriteSameTypeFiles = False
			Exit Function
		End If
		
		' ApplySameFileFlag returns True without stamping when FlashImage is Nothing, so that case
		' is rejected here first.
		If FlashImage Is Nothing OrElse FlashImage.Length - 1 < lAddr + 3 Then
			MsgBox(StringTable.Texts(3261) & " [" & strFlag & "]", MsgBoxStyle.Exclamation, StringTable.Texts(70))
			OverwriteSameTypeFiles = False
			Exit Function
		End If
		
		' Stamps the current image first, so each file written below receives the flag.
		If ApplySameFileFlag(strFlag) = False Then
			OverwriteSameTypeFiles = False
			Exit Function
		End If
		
		' Logs the folder, the flag address in hex and the eight hex flag digits.
		StatusListLog.AppendStatus("DMR同文件标志: " & strDir & " (标志地址=&H" & Hex(lAddr) & " , 标志=" & Mid(strFlag, 10, 8) & ")")
		
		Try
			' Lists every file under strDir recursively; an exception while listing is logged as
			' an unreadable folder and the function still returns True.
			arrstrFilePath = System.IO.Directory.GetFiles(strDir, "*", IO.SearchOption.AllDirectories)
		Catch ex As Exception
			arrstrFilePath = Nothing
		End Try
		If arrstrFilePath Is Nothing Then
			StatusListLog.AppendStatus("    目录读取失败, 跳过")
			Return True
		End If
		
		For Each strFilePath In arrstrFilePath
			
			' Only files whose extension starts with ".DI", in any case, are considered.
			If UCase(System.IO.Path.GetExtension(strFilePath)).StartsWith(".DI") = False Then Continue For
			
			' strSkipSubDir is matched as a leading path segment relative to strDir. For example
			' with strDir "C:\Work" and strSkipSubDir "old", "C:\Work\Old\a.dix" becomes
			' "Old\a.dix", which starts with "OLD\" after upper-casing, so it is skipped.
			If strSkipSubDir <> "" Then
				If UCase(Mid(strFilePath, Len(strDir) + 1).TrimStart("\"c)).StartsWith(UCase(strSkipSubDir & "\")) Then Continue For
			End If
			
			' When ConfigFieldBa is set, a size other than ConfigFieldBa + DMR0_FILE_EXTRA_CNT
			' marks the file as another type without opening it.
			If ChannelParameters.ConfigFieldBa > 0 Then
				If ByteCodec.GetFileSize(strFilePath) <> ChannelParameters.ConfigFieldBa + DMR0_FILE_EXTRA_CNT Then
					iCount_NotChange = iCount_NotChange + 1
					Continue For
				End If
			End If
			
			Dim boolProc As Boolean
			boolProc = False
			Try
				' LoadFileIntoBuffer decodes into the shared FlashVerifyImage, so after this loop
				' that buffer holds the last file examined; FlashImage is not touched.
				boolProc = LoadFileIntoBuffer(strFilePath)
			Catch ex As Exception
				boolProc = False
			End Try
			If boolProc = False Then
				iCount_NotChange = iCount_NotChange + 1
				Continue For
			End If
			Dim boolEqual As Boolean
			Dim boolAllF As Boolean
			boolEqual = False
			boolAllF = False
			' A file qualifies when its four bytes at lAddr either equal the flag or are all &HFF;
			' if the decoded image is too short both tests stay False and the file is skipped.
			If Not FlashVerifyImage Is Nothing AndAlso FlashVerifyImage.Length - 1 >= lAddr + 3 Then
				boolEqual = True
				boolAllF = True
				For iLoopCount = 0 To 3
					If FlashVerifyImage(lAddr + iLoopCount) <> arrbytBuf(iLoopCount) Then boolEqual = False
					If FlashVerifyImage(lAddr + iLoopCount) <> &HFF Then boolAllF = False
				Next iLoopCount
			End If
			If boolEqual = False AndAlso boolAllF = False Then
				iCount_NotChange = iCount_NotChange + 1
				Continue For
			End If
			
			Try
				' The file is overwritten with the whole current FlashImage, not just the four
				' flag bytes.
				SaveDatFile(FlashImage, strFilePath)
				iCount_Set = iCount_Set + 1
				
				StatusListLog.AppendStatus("    " & strFilePath)
			Catch ex As Exception
				iCount_Fail = iCount_Fail + 1
				StatusListLog.AppendStatus("    **** 写入失败(未改): " & strFilePath & " ****")
			End Try
		Next strFilePath
		
		' Logs counts of overwritten files, write failures, and files skipped as another type or
		' unreadable; the function returns True whatever these counts are.
		StatusListLog.AppendStatus("    同类型并覆盖=" & iCount_Set & " , 写入失败=" & iCount_Fail & " , 非同类型/打不开跳过=" & iCount_NotChange)
		
		OverwriteSameTypeFiles = True
		
	End Function
	
	
	''' <summary>
	''' Shows a save dialog and writes FlashImage to the chosen path. The loop runs at most twice: a
	''' second dialog, filtered to the .Ds extension of the current file type and opening in a fixed
	''' folder, is offered only when the first save landed in one particular fixed folder.
	''' Cancelling still returns True; False comes only from a rejected same-file flag, and then
	''' nothing is written.
	''' </summary>
	Public Function SaveImageFile() As Boolean
		
		Dim fileSave As New SaveFileDialog
		Dim flagFromOutsea As Boolean
		Dim strFileNames() As String
		
		flagFromOutsea = False
		Dim loop_i As Integer
		
		For loop_i = 0 To 1
			With fileSave
				If Not flagFromOutsea Then
					.Filter = ProgramSession.FileFilter
				Else
					.Filter = "Dat(*.Ds" & ProgramSession.FileTypeId & ")|*.Ds" & ProgramSession.FileTypeId
				End If
				.FilterIndex = 1
				If Not flagFromOutsea Then
					If RadioMain.CurrentFilePaths(0) = "" Then
						.InitialDirectory = System.IO.Path.GetDirectoryName(ProgramSession.DefaultFilePath)
					Else
						.InitialDirectory = System.IO.Path.GetDirectoryName(RadioMain.CurrentFilePaths(0))
					End If
				Else
					.InitialDirectory = "Y:\升级\烧写文件\4816\"
				End If
				' Proposes the current file name when a file is open.
				If RadioMain.CurrentFilePaths(0) <> "" Then
					.FileName = System.IO.Path.GetFileName(RadioMain.CurrentFilePaths(0))
				End If
			End With
			
			If fileSave.ShowDialog() = DialogResult.OK Then
				strFileNames = fileSave.FileNames
				ReDim Preserve strFileNames(0)
				If RadioMain.CurrentFilePaths(0) <> strFileNames(0) Then
					IniFile.WriteIniValue("Config", "SaveFileAddr", strFileNames(0))
				End If
				RadioMain.CurrentFilePaths(0) = strFileNames(0)
				If System.IO.Path.GetDirectoryName(RadioMain.CurrentFilePaths(0)) = "Y:\升级\烧写文件\4816\未分类" Then
					flagFromOutsea = True
				End If
				
				' The voice pack is synced into the chip data before the flag check and the save.
				VoicePackTool.SyncVoicePackToChip()
				' For DMR0 this stamps the same-file flag into FlashImage before it is written; a
				' missing or malformed flag aborts the save and disposes the dialog.
				If Not ValidateSameFileFlag() Then
					fileSave.Dispose()
					SaveImageFile = False
					Exit Function
				End If
				' Written with SaveDatFile, the same writer OverwriteSameTypeFiles uses.
				SaveDatFile(FlashImage, RadioMain.CurrentFilePaths(0))
				RadioMain.StatusBarPathText = RadioMain.CurrentFilePaths(0) & "    "
				frmSoftAdj.lblSoftAdj_4.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) & "    "
				frmMultiMain.tstatusFilePath.Text = StringTable.Texts(43) & RadioMain.CurrentFilePaths(0) & "    "
			End If
			
			If Not flagFromOutsea Then
				Exit For
			End If
		Next loop_i
		
		fileSave.Dispose()
		SaveImageFile = True
		
	End Function
	
	
	'/**************************************************************************
	'*
	'*   Name: Function LoadFileIntoBuffer(ByVal strFilePath As String) As Boolean
	'*
	'*   Parameters:
	'*      strFilePath
	'*
	'***************************************************************************/
	Public Function LoadFileIntoBuffer(ByVal strFilePath As String) As Boolean
		
		Dim strFile2 As String
		Dim iCountFile As Integer
		Dim lngSum2 As Long
		Dim lngSum3pageFF As Long
		Dim bytBuf() As Byte
		Dim iCount As Integer
		Dim iShift As Integer
		Dim iLoopCount As Integer
		
		' Decodes strFilePath into FlashVerifyImage and returns True on success; the scheme is
		' chosen by ConfigTextA, ConfigFieldBa, ModelCode and the file size. Any run-time error
		' returns False through PROC_ERR.
		On Error GoTo PROC_ERR
		
		If System.IO.File.Exists(strFilePath) = False Then
			Return False
		End If
		
		' When the blank template for the current file type exists, the file must match its size
		' exactly; this applies before every branch below.
		strFile2 = System.Windows.Forms.Application.StartupPath & "\Data\Blank_" & ProgramSession.FileTypeId & "." & ByteCodec.GetDatExtension(DeviceId.ModelNumber)
		If System.IO.File.Exists(strFile2) Then
			If ByteCodec.GetFileSize(strFile2) <> ByteCodec.GetFileSize(strFilePath) Then
				Return False
			End If
		End If
		iCountFile = ByteCodec.GetFileSize(strFilePath)
		' Password decryption is used when ConfigTextA is non-empty and ConfigFieldBa > 0, or for
		' LYCG003, in both cases only when the file is not exactly 1049600 bytes; a 1049600-byte
		' LYCG003 file takes the table-decoding branch instead.
		If (ChannelParameters.ConfigTextA <> "" AndAlso ChannelParameters.ConfigFieldBa > 0 AndAlso iCountFile <> 1049600) OrElse _
		   (ChannelParameters.ModelCode = "LYCG003" AndAlso iCountFile <> 1049600) Then
			If System.IO.File.Exists(strFilePath) = False Then
				Return False
			End If
			bytBuf = My.Computer.FileSystem.ReadAllBytes(strFilePath)
			Dim strTrim As String
			' ConfigTextA can be empty here only through the LYCG003 condition, and then the
			' default trim key is used.
			If ChannelParameters.ConfigTextA = "" Then
				strTrim = ByteCodec.GetDefaultTrimKey()
			Else
				strTrim = ChannelParameters.ConfigTextA
			End If
			Dim decryptedBuf As Byte() = NativeCrypto.DecryptWithPassword(bytBuf, strTrim)
			Dim intLen As Integer
			' Copies as many bytes as both buffers hold; a shorter decrypted result leaves the
			' rest of FlashVerifyImage as it was.
			intLen = Math.Min(decryptedBuf.Length, FlashVerifyImage.Length)
			If intLen > 0 Then System.Array.Copy(decryptedBuf, 0, FlashVerifyImage, 0, intLen)
		ElseIf ChannelParameters.ModelCode = "LYCG003" Then
			Dim lassByt() As Byte
			' 1049600 bytes: &H100000 image bytes plus a 1024-byte tail holding the tables at
			' &H100100 and &H100200 and the 4-byte checksum.
			ReDim lassByt(1049599)
			If Not System.IO.File.Exists(strFilePath) Then
				For iLoopCount = 0 To lassByt.Count - 1
					lassByt(iLoopCount) = &HFF
				Next iLoopCount
				My.Computer.FileSystem.WriteAllBytes(strFilePath, lassByt, False)
			End If
			lassByt = My.Computer.FileSystem.ReadAllBytes(strFilePath)
			' Integrity check: a fixed starting value plus every byte except the last four must
			' equal those four bytes read big-endian. For example a trailer of 00 12 34 AB must
			' match a total of &H1234AB.
			lngSum2 = &H123456
			For iLoopCount = 0 To lassByt.Count - 1 - 4
				lngSum2 = lngSum2 + lassByt(iLoopCount)
			Next iLoopCount
			lngSum3pageFF = (CLng(lassByt(lassByt.Count - 1 - 3)) * 16777216) + (CLng(lassByt(lassByt.Count - 1 - 2)) * 65536) + (CLng(lassByt(lassByt.Count - 1 - 1)) * 256) + CLng(lassByt(lassByt.Count - 1 - 0))
			
			If lngSum2 <> lngSum3pageFF Then
				Return False
			End If
			
			' Decodes the first &H100000 bytes into FlashVerifyImage; tail bytes serve only as
			' tables and are not copied.
			For iLoopCount = 0 To &HFFFFF
				Dim bytNew As Byte
				' Mod binds tighter than +, so each table is indexed by i Mod 256. The table at
				' MCU_FLASH_CNT_JALNOVEX32F is subtracted and the tables at &H100100 and &H100200 are
				' XORed. For example, i = &H101 reads entry 1 of each table and XORs with 1.
				bytNew = lassByt(iLoopCount) Xor lassByt(&H100200 + iLoopCount Mod 256)
				bytNew = bytNew Xor CByte(iLoopCount Mod 256)
				bytNew = bytNew Xor lassByt(&H100100 + iLoopCount Mod 256)
				' Adding 256 keeps the value non-negative before Mod, so the subtraction wraps:
				' for example 5 minus 10 gives (5 + 256 - 10) Mod 256 = 251.
				bytNew = (bytNew + 256 - lassByt(MCU_FLASH_CNT_JALNOVEX32F + iLoopCount Mod 256)) Mod 256
				FlashVerifyImage(iLoopCount) = bytNew
			Next iLoopCount
		ElseIf ChannelParameters.ModelCode = "DMR0" Then
			' Authenticated-decryption path: when ConfigFieldBa is set the size must be exactly
			' ConfigFieldBa + DMR0_FILE_EXTRA_CNT, otherwise a message shows the needed and actual
			' sizes.
			If DmrComProtocol.ProtocolV2Enabled Then
				If System.IO.File.Exists(strFilePath) = False Then
					Return False
				End If
				If ChannelParameters.ConfigFieldBa > 0 Then
					If ByteCodec.GetFileSize(strFilePath) <> ChannelParameters.ConfigFieldBa + DMR0_FILE_EXTRA_CNT Then
						MsgBox(StringTable.Texts(2858) & vbCrLf & StringTable.Texts(43) & strFilePath & vbCrLf & "Need:" & (ChannelParameters.ConfigFieldBa + DMR0_FILE_EXTRA_CNT) & "  Get:" & ByteCodec.GetFileSize(strFilePath), MsgBoxStyle.Critical, StringTable.Texts(70))
						Return False
					End If
				End If
				Dim tempByte As Byte() = NativeCrypto.DecryptAuthenticated(My.Computer.FileSystem.ReadAllBytes(strFilePath), NativeCrypto.EncStringDmr0)
				' Nothing from DecryptAuthenticated means the file did not decrypt, and the load
				' fails.
				If tempByte Is Nothing Then
					Return False
				End If
				' Copies FlashVerifyImage.Count bytes, so the decrypted result must be at least
				' that long; a shorter one raises an error that ends in False through PROC_ERR.
				System.Array.Copy(tempByte, 0, FlashVerifyImage, 0, FlashVerifyImage.Count)
				' The image passes through EnsureRwCodeSectorClean before success is reported.
				DmrComProtocol.EnsureRwCodeSectorClean(FlashVerifyImage)
				Return True
			ElseIf ChannelParameters.ConfigFieldBa = 0 Or Not DmrComProtocol.ProtocolV2Enabled And ChannelParameters.ModelCode = "DMR0" Then
				If System.IO.File.Exists(strFilePath) = False Then
					Return False
				End If
				bytBuf = My.Computer.FileSystem.ReadAllBytes(strFilePath)
				
				' Same sum-and-trailer check as the LYCG003 branch with a different starting
				' value, followed by a one-byte checksum stored just before the trailer at Count -
				' 5.
				lngSum2 = 23205
				For iLoopCount = 0 To bytBuf.Count - 1 - 4
					lngSum2 = lngSum2 + bytBuf(iLoopCount)
				Next iLoopCount
				lngSum3pageFF = (CLng(bytBuf(bytBuf.Count - 1 - 3)) * 16777216) + (CLng(bytBuf(bytBuf.Count - 1 - 2)) * 65536) + (CLng(bytBuf(bytBuf.Count - 1 - 1)) * 256) + CLng(bytBuf(bytBuf.Count - 1 - 0))
				
				If lngSum2 <> lngSum3pageFF Then
					Return False
				End If
				
				If bytBuf(bytBuf.Count - 1 - 4) <> ByteCodec.ComputeChecksum(bytBuf, 0, bytBuf.Count - 5) Then
					Return False
				End If
				
				' Drops the five trailing check bytes before decryption; for example a 1005-byte
				' file leaves 1000 bytes.
				ReDim Preserve bytBuf(bytBuf.Count - 1 - 5)
				Dim tempByte As Byte() = NativeCrypto.DecryptWithPassword(bytBuf, NativeCrypto.EncStringDmr0)
				' ProcessBlock is applied over the whole decrypted buffer, with False as its first
				' argument, before the copy.
				ByteCodec.ProcessBlock(False, tempByte, 0, tempByte.Count)
				
				System.Array.Copy(tempByte, 0, FlashVerifyImage, 0, FlashVerifyImage.Count)
				
				Return True
			End If
		Else
			' Generic branch for all other models. lngSize is the upper bound, so ReDim allocates
			' BufferLimit + 4096 + &H100 + &H300 bytes.
			Dim lngSize As Integer = BufferLimit - 1 + giFLASH_PAGE_ROWS + &H100 + &H300
			ReDim bytBuf(lngSize)
			If Not System.IO.File.Exists(strFilePath) Then
				For iLoopCount = 0 To bytBuf.Count - 1
					bytBuf(iLoopCount) = &HFF
				Next iLoopCount
				My.Computer.FileSystem.WriteAllBytes(strFilePath, bytBuf, False)
			End If
			' With chkSoftAdj_22 checked the file is taken raw, with no decoding or checksum, and
			' FlashVerifyImage is replaced by an array of the file's own length.
			If frmSoftAdj.chkSoftAdj_22.Checked Then
				FlashVerifyImage = My.Computer.FileSystem.ReadAllBytes(strFilePath)
			Else
				bytBuf = My.Computer.FileSystem.ReadAllBytes(strFilePath)
				' Step 1: within each 256-byte block, bytes 1 to 255 have the block's first byte
				' subtracted modulo 256, while byte 0 stays. For example first byte 10 and byte 5
				' give (256 + 5 - 10) Mod 256 = 251. Integer division leaves a partial last block
				' unchanged.
				For iCount = 0 To bytBuf.Count \ 256 - 1
					iShift = iCount * 256
					Dim byt256first As Integer = bytBuf(iShift + 0)
					For iLoopCount = 1 To 255
						bytBuf(iShift + iLoopCount) = (256 + bytBuf(iShift + iLoopCount) - byt256first) Mod 256
					Next iLoopCount
				Next iCount
				
				' The sum check runs on the data after step 1, not on the raw file.
				lngSum2 = 420693385
				For iLoopCount = 0 To bytBuf.Count - 1 - 4
					lngSum2 = lngSum2 + bytBuf(iLoopCount)
				Next iLoopCount
				lngSum3pageFF = (CLng(bytBuf(bytBuf.Count - 1 - 3)) * 16777216) + (CLng(bytBuf(bytBuf.Count - 1 - 2)) * 65536) + (CLng(bytBuf(bytBuf.Count - 1 - 1)) * 256) + CLng(bytBuf(bytBuf.Count - 1 - 0))
				
				If lngSum2 <> lngSum3pageFF Then
					Return False
				End If
				
				' Step 2: each 1024-byte block takes a starting counter from BufferLimit + block
				' index; each byte has the table entry at BufferLimit + 512 + counter and the
				' counter itself subtracted, and the counter wraps from 255 to 0. For example
				' counter 3, table 5 and data &H20 give (512 + 32 - 5 - 3) Mod 256 = 24; adding
				' 512 covers the largest subtraction, 255 + 255.
				For iCount = 0 To BufferLimit \ 1024 - 1
					iShift = iCount * 1024
					Dim byt_sNum As Integer
					byt_sNum = bytBuf(BufferLimit + iCount)
					For iLoopCount = 0 To 1023
						FlashVerifyImage(iShift + iLoopCount) = (512 + bytBuf(iShift + iLoopCount) - bytBuf(BufferLimit + 512 + byt_sNum) - byt_sNum) Mod 256
						byt_sNum = byt_sNum + 1
						If byt_sNum >= 256 Then byt_sNum = 0
					Next iLoopCount
				Next iCount
			End If
		End If
		' Reached by the password, LYCG003 and generic branches.
		Return True
		
' Any run-time error, such as an index past the end of a short file, returns False.
PROC_ERR: 
		
		Return False
		
	End Function
	
	''' <summary>
	''' Loads strFilePath through LoadFileIntoBuffer and, only when that succeeds, copies the first
	''' BufferLimit bytes of FlashVerifyImage into FlashImage, so a failed decode leaves FlashImage
	''' as it was. Model version and channel parameters are reloaded only after the copy, and bShow
	''' additionally refreshes the config form and runs the startup sequence. LYCG003 then syncs
	''' software versions while other models call SaveFlashDump, and the outcome is logged either
	''' way.
	''' </summary>
	Public Function LoadImageFile(ByVal strFilePath As String, ByVal bShow As Boolean) As Boolean
		
		Dim ldwLoopCount As Integer
		
		On Error GoTo PROC_ERR
		LoadImageFile = False
		
		LoadImageFile = LoadFileIntoBuffer(strFilePath)
		
		If LoadImageFile Then
			For ldwLoopCount = 0 To BufferLimit - 1
				FlashImage(ldwLoopCount) = FlashVerifyImage(ldwLoopCount)
			Next
			
			FetchExternModelVersion()
			ChannelParameters.LoadParameters()
			
			If bShow Then
				Adj4816FormText.LoadAdj4816Config()
				RadioHelpers.RunStartupSequence()
			End If
			
			If ChannelParameters.ModelCode = "LYCG003" Then
				JalnovexFirmware.SyncSoftwareVersions(False)
			Else
				SaveFlashDump()
			End If
			
			LogTimestamped("文件:读取 --> 成功")
		Else
			LogTimestamped("文件:读取 --> 失败")
		End If
		
		Exit Function
PROC_ERR: 
		LoadImageFile = False
	End Function
	
End Module
