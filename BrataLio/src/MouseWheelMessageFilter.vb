''' <summary>
''' Handles mouse-wheel messages over the channel face: it reads the signed delta from the high word
''' of WParam (65416 becomes -120), switches channel by it and returns True to consume the message.
''' </summary>
Friend Class MouseWheelMessageFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg <> &H20A Then Return False
        If Not DmrChannelFace.IsCursorInsideFace(DmrChannelFace.GetControlUnderCursor()) Then Return False
        Dim iDir As Integer

        ' Get scroll direction from wheel data (high word)
        iDir = CInt((m.WParam.ToInt64 >> 16) And &HFFFF)
        If iDir > 32767 Then iDir -= 65536
        If iDir = 0 Then Return False

        DmrChannelFace.SwitchChannelByWheel(iDir)
        Return True
    End Function

End Class
