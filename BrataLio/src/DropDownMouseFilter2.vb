''' <summary>
''' Passes mouse moves over the open scan-list combo's drop-down list to the hover handler, without
''' ever consuming a message.
''' </summary>
Friend Class DropDownMouseFilter2
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H200 _
         AndAlso My.Forms.frmDmrScanList.cboDmrScanList_1000.DroppedDown _
         AndAlso m.HWnd = DmrScanListModule.GetComboListHandle(My.Forms.frmDmrScanList.cboDmrScanList_1000) Then
            ' The high word of LParam holds the pointer's y coordinate within the list.
            DmrScanListModule.HoverDropItem(m.HWnd, m.LParam.ToInt32() >> 16 And &HFFFF)
        End If

        ' Returning False lets every message continue to normal dispatch.
        PreFilterMessage = False
    End Function

End Class
