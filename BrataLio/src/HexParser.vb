''' <summary>
''' Small text and byte helpers that frmTblDatOp and its voice pack builder (VoicePackBuilder) call
''' under these names. TableDataOperations.vb, the other copy of that builder, calls the same jobs
''' under the same names on ByteCodec.
''' </summary>
Partial Module HexParser

    ''' <summary>
    ''' True when a value read with ReadIni holds something: ReadIni gives "Error" for a missing
    ''' key, and an empty entry gives "".
    ''' </summary>
    Public Function IsValidString(ByVal strValue As String) As Boolean
        If strValue Is Nothing Then Return False
        If Trim(strValue) = "" Then Return False
        If strValue = "Error" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The four bytes of iValue, low byte first, as "0xHH, 0xHH, 0xHH, 0xHH". Each byte takes six
    ''' characters with its ", ", so Mid(text &amp; ", ", 1, n * 6) keeps the n low bytes: 13 gives
    ''' "0x0D, 0x00, 0x00, 0x00".
    ''' </summary>
    Public Function ToHexByteList(ByVal iValue As Integer) As String
        Dim arrbytDat() As Byte = BitConverter.GetBytes(iValue)
        Dim strOut As String = ""
        Dim i As Integer

        For i = 0 To arrbytDat.Length - 1
            If i > 0 Then strOut = strOut & ", "
            strOut = strOut & "0x" & HexFormat(arrbytDat(i))
        Next
        Return strOut
    End Function

    ''' <summary>
    ''' One byte as "0xHH": 3 gives "0x03".
    ''' </summary>
    Public Function ToHexByte(ByVal iValue As Integer) As String
        Return "0x" & HexFormat(CByte(iValue And &HFF))
    End Function

    ''' <summary>
    ''' The folder's own name, as the voice library folders are named ("1502_AF1502_Female..."):
    ''' its first four hex digits are the pack's two id bytes and its first 11 characters name
    ''' the output file, as in ModuHbmWaveAdpcm_ConvAdpcmToLib. A trailing "\" is ignored.
    ''' </summary>
    Public Function GetFolderCode(ByVal strDir As String) As String
        Dim strPath As String = Replace(strDir, "/", "\").TrimEnd("\"c)

        Return Mid(strPath, InStrRev(strPath, "\") + 1)
    End Function

    ''' <summary>
    ''' The names (without folder) of the files in strDir whose extension is strExt (with the dot),
    ''' in name order, in strFiles; returns their count.
    ''' </summary>
    Public Function ListFiles(ByVal strDir As String, ByVal strExt As String, ByRef strFiles() As String) As Integer
        Dim lstFiles As New List(Of String)
        Dim strName As String

        GetDirSuffixFileName(strDir, strExt)
        ' GetDirSuffixFileName leaves one "" entry when nothing matches.
        For Each strName In gstrDirSuffixFileName
            If strName <> "" Then lstFiles.Add(strName)
        Next
        ' The builder takes the files in ascending index order, which is name order.
        lstFiles.Sort(StringComparer.Ordinal)
        strFiles = lstFiles.ToArray()
        Return strFiles.Length
    End Function

    ''' <summary>
    ''' Reads an ADPCM text file (lines of "0xHH, " cells, as the wave converters write them) into
    ''' arrbytDat and returns the byte count. The cells are read as ModuHbmWaveAdpcm_RdAdpcmFileToBuf
    ''' reads them: up to 16 a line, the hex digits of cell j at column 3 + 6 * j, and the first
    ''' blank cell ends the line.
    ''' </summary>
    Public Function ReadFileBytes(ByVal strFilePath As String, ByRef arrbytDat() As Byte) As Integer
        Dim lstDat As New List(Of Byte)
        Dim strArr() As String
        Dim strLine As String
        Dim strCell As String
        Dim i, j As Integer

        strArr = Split(My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.UTF8), vbLf)
        For i = 0 To strArr.Length - 1
            strLine = Trim(strArr(i))
            For j = 0 To 16 - 1
                strCell = Trim(Mid(strLine, 3 + (j * 6), 2))
                If strCell = "" Then
                    Exit For
                End If
                lstDat.Add(CByte(Val("&H" & strCell)))
            Next
        Next
        arrbytDat = lstDat.ToArray()
        Return arrbytDat.Length
    End Function

    ''' <summary>
    ''' dtTime as Unix seconds (UTC), the form the program keeps time stamps in (see DmrPsdCrypto).
    ''' </summary>
    Public Function ToTimeStamp(ByVal dtTime As Date) As Integer
        Return CInt((dtTime.ToUniversalTime() - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
    End Function

End Module
