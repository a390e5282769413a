' Dumps the first gi01A_UpdateFileByteCnt bytes of arrgbyt01A_LeadFileBuf to a text file as hex
' literals, sixteen per line, after calling Modu01AUpdate_FetchLeadFile. Each line ends with a
' comment giving its line number and byte range.
Option Strict Off
Option Explicit On
Module mod01aIapDat
    Public Const A01_ENC_BASE_DAT As Integer = 83

    Public Function Modu01AIapDat_IapDatToTxtFile() As Boolean
        On Error GoTo Lb01aIapDat_IapDatToTxtFile_Err

        Dim i02_FileLineNum As Integer
        Dim i02_LineByteCnt As Integer
        Dim i02_UpdateFilePosi As Integer
        Dim i02_Byte As Integer
        Dim i02_Date As Integer
        Dim s02_LineByteStr As String

        Dim s03_SpaceStr As String
        Dim s99_IapTxtFilePathName As String

        Call Modu01AUpdate_FetchLeadFile("")

        s99_IapTxtFilePathName = "D:\Item\AB\Update\iap.txt"

        i02_FileLineNum = 0
        i02_UpdateFilePosi = 0

        For i02_Date = 0 To gi01A_UpdateFileByteCnt - 1
            s03_SpaceStr = ""
            ' Fewer than sixteen bytes left means a short last line. For example, with 20 bytes,
            ' at offset 16 the count is 4, and twelve six-space groups pad the trailing comment.
            If gi01A_UpdateFileByteCnt - 1 - i02_Date >= 15 Then
                i02_LineByteCnt = 16
            Else
                i02_LineByteCnt = gi01A_UpdateFileByteCnt - 1 - i02_Date + 1
                For i02_Byte = i02_LineByteCnt To 15
                    s03_SpaceStr = s03_SpaceStr + "      "
                Next
            End If
            s02_LineByteStr = "    "
            For i02_Byte = 0 To i02_LineByteCnt - 1
                s02_LineByteStr = s02_LineByteStr & "&H" & HexFormat(arrgbyt01A_LeadFileBuf(i02_Date + i02_Byte)) & ", "
            Next
            ' The range end is exclusive, so the first line reads 0x0000 ---- 0x0010.
            s02_LineByteStr = s02_LineByteStr & ((s03_SpaceStr & "    '" & " 0x" & FormatString_Left(Hex(i02_FileLineNum), "0", 2)) & "  -> 0x" & FormatString_Left(Hex(i02_UpdateFilePosi), "0", 4)) & " ---- 0x" & FormatString_Left(Hex(i02_UpdateFilePosi + i02_LineByteCnt), "0", 4)
            s02_LineByteStr = s02_LineByteStr & vbCrLf
            ' Together with Next, this moves the index by the line's byte count.
            i02_Date = i02_Date + i02_LineByteCnt - 1
            i02_UpdateFilePosi = i02_UpdateFilePosi + i02_LineByteCnt
            i02_FileLineNum = i02_FileLineNum + 1

            ' Appends, so text from earlier runs stays in the file.
            My.Computer.FileSystem.WriteAllText(s99_IapTxtFilePathName, s02_LineByteStr, True)

        Next

        Return True

' Any error returns False; lines already written remain.
Lb01aIapDat_IapDatToTxtFile_Err:
        Return False
    End Function

End Module
