''' <summary>
''' Watches mouse-move messages (512) on the open drop-down list of the contacts combo box. It
''' passes the cursor's vertical position, the high 16 bits of LParam, to HoverDropItem and never
''' consumes the message.
''' </summary>
Friend Class ComboDropDownMessageFilter
    Implements IMessageFilter

    Public Sub New()
    End Sub

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = 512 AndAlso My.Forms.frmDmrDigContacts.cboDmrDigContacts_1000.DroppedDown AndAlso m.HWnd = DmrDigContacts.GetComboBoxListHandle(My.Forms.frmDmrDigContacts.cboDmrDigContacts_1000) Then
            DmrDigContacts.HoverDropItem(m.HWnd, (m.LParam.ToInt32() >> 16) And 65535)
        End If
        Return False
    End Function

End Class
