Partial Module modKeyBoard
    Public arrgbytLongKeyAdVal() As Byte

    Public Function KeyBoardFuncName(iKeyFunc As Integer) As String
        On Error GoTo Err_KeyBoardFuncName
        Dim i As Integer
        Dim strName As String
        strName = ""
        ' Position i here pairs with position i in arrgstrKeyFuncName. The first matching code
        ' wins, and no match returns "".
        For i = 0 To arrgbytLongKeyAdVal.Count - 1
            If arrgbytLongKeyAdVal(i) = iKeyFunc Then
                strName = arrgstrKeyFuncName(i)
                Exit For
            End If
        Next
        KeyBoardFuncName = strName
        Exit Function
' Errors, such as an unset code table or a shorter name table, are reported and also return "".
Err_KeyBoardFuncName:
        ShowErr("modKeyBoard->KeyBoardFuncName")
        KeyBoardFuncName = strName
        Exit Function
    End Function

    Public Function KeyBoardShowEnable(strShowEnable As String) As Boolean
        On Error GoTo Err_KeyBoardShowEnable
        If strShowEnable = "0" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = False
            frmKeyBoard.grbKeyBoard_0.Enabled = False
            frmKeyBoard.grbKeyBoard_1.Enabled = False
            frmKeyBoard.grbKeyBoard_2.Enabled = False
            frmKeyBoard.grbKeyBoard_3.Enabled = False
        ElseIf strShowEnable = "1" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = True
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
        Else
            frmKeyBoard.chkKeyBoard_0.Visible = False
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
        End If
        ' False is returned only when a control update raised an error.
        KeyBoardShowEnable = True
        Exit Function
Err_KeyBoardShowEnable:
        ShowErr("modKeyBoard->KeyBoardShowEnable")
        KeyBoardShowEnable = False
        Exit Function
    End Function
End Module
