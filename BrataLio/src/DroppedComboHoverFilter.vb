''' <summary>
''' While the channel combo's list is dropped, passes the high word of LParam from messages with
''' code &amp;H200 aimed at that list to HoverDropItem; it returns False, so no message is consumed.
''' </summary>
Friend Class DroppedComboHoverFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H200 Then
            If frmDmrChannel.cboDmrChannel_1000.DroppedDown Then
                If m.HWnd = DmrChannelFace.GetComboListHandle(frmDmrChannel.cboDmrChannel_1000) Then
                    DmrChannelFace.HoverDropItem(m.HWnd, CInt((m.LParam.ToInt32 >> 16) And &HFFFF))
                End If
            End If
        End If
        Return False
    End Function

End Class
