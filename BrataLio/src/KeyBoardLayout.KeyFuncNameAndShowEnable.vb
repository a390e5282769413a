' Maps a key function code to its display name through parallel lists, and sets the keyboard
' form's checkbox and six group boxes from a "0", "1" or other setting string, reporting any
' runtime error through ErrorHint.
Option Compare Text

Partial Module KeyBoardLayout

    Public Function GetKeyFuncName(ByVal iKeyFunc As Integer) As String
        On Error GoTo ErrHandler
        Dim i As Integer
        Dim str As String = ""
        ' KeyCodes2 and KeyFuncNames are read as parallel lists: the first index holding iKeyFunc
        ' selects the name, so a code absent from KeyCodes2 yields an empty string.
        For i = 0 To KeyCodes2.Count - 1
            If KeyCodes2(i) = iKeyFunc Then
                str = ChannelParameters.KeyFuncNames(i)
                Exit For
            End If
        Next
        Return str
' Reached only when a runtime error occurs, since the normal path returns above; str may then
' still be empty.
ErrHandler:
        ErrorHint.ShowErrorHint("modKeyBoard->KeyBoardFuncName")
        Return str
    End Function
    Public Function ApplyShowEnable(ByVal strShowEnable As String) As Boolean
        On Error GoTo ErrHandler
        If strShowEnable = "0" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = False
            frmKeyBoard.grbKeyBoard_0.Enabled = False
            frmKeyBoard.grbKeyBoard_1.Enabled = False
            frmKeyBoard.grbKeyBoard_2.Enabled = False
            frmKeyBoard.grbKeyBoard_3.Enabled = False
            frmKeyBoard.grbKeyBoard_4.Enabled = False
            frmKeyBoard.grbKeyBoard_5.Enabled = False
        ElseIf strShowEnable = "1" Then
            frmKeyBoard.chkKeyBoard_0.Visible = True
            frmKeyBoard.chkKeyBoard_0.Checked = True
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
            frmKeyBoard.grbKeyBoard_4.Enabled = True
            frmKeyBoard.grbKeyBoard_5.Enabled = True
        Else
            frmKeyBoard.chkKeyBoard_0.Visible = False
            frmKeyBoard.grbKeyBoard_0.Enabled = True
            frmKeyBoard.grbKeyBoard_1.Enabled = True
            frmKeyBoard.grbKeyBoard_2.Enabled = True
            frmKeyBoard.grbKeyBoard_3.Enabled = True
            frmKeyBoard.grbKeyBoard_4.Enabled = True
            frmKeyBoard.grbKeyBoard_5.Enabled = True
        End If
        Return True
ErrHandler:
        ErrorHint.ShowErrorHint("modKeyBoard->KeyBoardShowEnable")
        Return False
    End Function
End Module
