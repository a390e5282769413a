''' <summary>
''' Intercepts mouse-move messages (&amp;H200) aimed at the open drop-down list of the keyboard
''' form's combo box. It passes the pointer's Y coordinate, the high word of LParam, to
''' KeyboardPage.TrackListMouse and always returns False, so the message is still delivered.
''' </summary>
Friend Class DmrKeyBoardMessageFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H200 AndAlso frmDmrKeyBoard.cboDmrKeyBoard_1000.DroppedDown AndAlso m.HWnd = KeyboardPage.GetListHandle(frmDmrKeyBoard.cboDmrKeyBoard_1000) Then
            KeyboardPage.TrackListMouse(m.HWnd, (m.LParam.ToInt32() >> 16) And 65535)
        End If
        Return False
    End Function
End Class
