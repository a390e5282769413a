''' <summary>
''' Mouse-move filter that highlights the item under the cursor in the contacts combo's open
''' drop-down list and always lets the message continue on its way.
''' </summary>
Friend Class ComboDropDownMouseFilter2
    Implements IMessageFilter

    Private Const WM_MOUSEMOVE As Integer = &H200

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = WM_MOUSEMOVE AndAlso My.Forms.frmDmrDigContacts.cboDmrDigContacts_1000.DroppedDown AndAlso m.HWnd = DigContactsPage.GetComboListHandle(My.Forms.frmDmrDigContacts.cboDmrDigContacts_1000) Then
            ' The cursor's y coordinate sits in the high 16 bits of LParam.
            DigContactsPage.HighlightItemAtY(m.HWnd, (m.LParam.ToInt32() >> 16) And &HFFFF)
        End If
        Return False
    End Function
End Class
