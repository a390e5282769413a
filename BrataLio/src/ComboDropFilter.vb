''' <summary>
''' Watches mouse-move messages and, while TargetCombo is dropped down and the message targets its
''' list window, passes the pointer's Y coordinate to DmrVoiceEncryption.OnDropItemHover; every
''' message still passes on.
''' </summary>
Friend Class ComboDropFilter
    Implements IMessageFilter

    Public TargetCombo As ComboBox

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H200 AndAlso TargetCombo IsNot Nothing AndAlso TargetCombo.DroppedDown AndAlso m.HWnd = DmrVoiceEncryption.GetComboListHandle(TargetCombo) Then
            ' Y coordinate of the mouse
            DmrVoiceEncryption.OnDropItemHover(m.HWnd, (m.LParam.ToInt32() >> 16) And &HFFFF)
        End If

        Return False
    End Function
End Class
