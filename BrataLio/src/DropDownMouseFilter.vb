''' <summary>
''' Watches mouse-move messages (&amp;H200) aimed at the open list of frmDmrKeyBoard's
''' cboDmrKeyBoard_1000 and passes the pointer's Y position from LParam's high word to
''' OnDropItemHover. It returns False, so each message is still delivered.
''' </summary>
Friend Class DropDownMouseFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage

        'Mouse move over the dropped-down list of the combo box

        If m.Msg = &H200 AndAlso My.Forms.frmDmrKeyBoard.cboDmrKeyBoard_1000.DroppedDown _
            AndAlso m.HWnd = DmrKeyBoardModule.GetComboListHandle(My.Forms.frmDmrKeyBoard.cboDmrKeyBoard_1000) Then
            DmrKeyBoardModule.OnDropItemHover(m.HWnd, m.LParam.ToInt32() >> 16 And &HFFFF)
        End If

        Return False

    End Function
End Class
