Module modIconOp

    Public gstrIconModel As String

''' <summary>
''' Loads every .c file that GetDirSuffixFileName lists into gbytMcuFlash. strFilePath is joined to
''' each name with no separator, so it must end with one. Returns True even when no file is found.
''' </summary>
Public Function IconOp_IconToDat(ByVal strFilePath As String) As Boolean
    'get all same name file name
    GetDirSuffixFileName(strFilePath, ".c")
    'read all file one by one
    If gstrDirSuffixFileName.Count < 1 Then GoTo tag999
    Dim strRdDat As String
    Dim strRdArr() As String
    Dim strSubTxt As String
    Dim strPaticle As String
    Dim lngAddr As Integer
    Dim j As Integer
    For i As Integer = 0 To gstrDirSuffixFileName.Count - 1
        If gstrDirSuffixFileName(i) <> Nothing Then
            strRdDat = My.Computer.FileSystem.ReadAllText(strFilePath + gstrDirSuffixFileName(i), System.Text.Encoding.UTF8)
            strRdArr = Split(strRdDat, vbLf)
            ' Characters 3 to 10 of the file name give the hex start address, e.g. "AB00012000.c"
            ' starts at &H12000 = 73728. It must stay inside gbytMcuFlash or the write throws.
            lngAddr = CInt("&H" & Mid(gstrDirSuffixFileName(i), 3, 8))
            For j = 1 To strRdArr.Count - 1
                strSubTxt = strRdArr(j) & "                                                                                           "
                For k As Integer = 0 To 15
                    ' Byte k sits at column 3 + 5k, e.g. k = 2 reads columns 13 and 14. The space
                    ' padding keeps Mid inside short lines.
                    strPaticle = Trim(Mid(strSubTxt, 3 + k * 5, 2))
                    ' An empty string equals Nothing, so blank slots neither write nor advance the
                    ' address.
                    If strPaticle <> Nothing Then
                        gbytMcuFlash(lngAddr) = Val("&H" & strPaticle)
                        lngAddr = lngAddr + 1
                    End If
                Next
            Next j
        End If
    Next i
tag999:
    Return True
End Function

Public Function IcopOp_OpenIconFile() As Boolean
    Dim ofd As OpenFileDialog
    Dim iSel As Integer
    Dim strArr() As String

    ofd = New OpenFileDialog
    iSel = frmIconOp.cboIconOp_0.SelectedIndex
    With ofd
        ' The filter follows the selected slot, e.g. index 2 shows only *.Icon2 files.
        .Filter = "Icon(*.Icon" & iSel & ")|*.Icon" & iSel
        .FilterIndex = 1
        .Multiselect = False
        .ReadOnlyChecked = False
        .ShowReadOnly = False
    End With
    ' On cancel the text box is unchanged; True is returned either way.
    If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
        strArr = ofd.FileNames
        ReDim Preserve strArr(0)
        frmIconOp.txtIconOp_1.Text = strArr(0)
    End If
    Return True
End Function

''' <summary>
''' Adds the icon image area and the power-on picture areas to the ranges RwComWriteFlash writes:
''' the 128x64 BMP area and both JPG copies, each as long as a 160x128 picture (&amp;HA000 bytes).
''' RwComWriteFlash fills the pictures into gbytMcuFlash right after this call and adds no range
''' for them itself. Returns False after an error hint.
''' </summary>
Public Function IconImage_FetchDat() As Boolean
    On Error GoTo Err_
    RdWrGrpAddrOp_SetAddr(giADDR_FIR_ICON_IMAGE, giADDR_LAST_ICON_IMAGE)
    RdWrGrpAddrOp_SetAddr(giADDR_FIR_POWON_BMP, giADDR_LAST_POWON_BMP)
    RdWrGrpAddrOp_SetAddr(giADDR_FIR_POWON_ENG_JPG, giADDR_FIR_POWON_ENG_JPG + arrgbytJpgFileBuf_160_128.Count - 1)
    RdWrGrpAddrOp_SetAddr(giADDR_FIR_POWON_CHS_JPG, giADDR_FIR_POWON_CHS_JPG + arrgbytJpgFileBuf_160_128.Count - 1)
    Return True
Err_:
    ShowErr("modIconOp->IconImage_FetchDat")
    Return False
End Function
End Module
