''' <summary>
''' A process-wide message filter that, while cboSmConfig_9 on frmSmConfig is dropped down, forwards
''' mouse moves over its list window to SmConfig_DropItemHover, and never consumes a message.
''' </summary>
Friend Class DropListHoverFilter
    Implements System.Windows.Forms.IMessageFilter

    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) _
        As Boolean _
        Implements System.Windows.Forms.IMessageFilter.PreFilterMessage

        Const WM_MOUSEMOVE As Integer = &H200

        If m.Msg = WM_MOUSEMOVE AndAlso frmSmConfig.cboSmConfig_9.DroppedDown Then
            Dim dropHwnd As IntPtr = frmSmConfig.SmConfig_DropListHandle(frmSmConfig.cboSmConfig_9)
            If dropHwnd <> IntPtr.Zero AndAlso m.HWnd = dropHwnd Then
                ' The high word of LParam is the cursor's client y coordinate; for example, LParam
                ' &H00300010 gives 48.
                Dim index As Integer = (m.LParam.ToInt32() >> 16) And &HFFFF
                frmSmConfig.SmConfig_DropItemHover(m.HWnd, index)
            End If
        End If
        '继续传递消息
        Return False
    End Function

End Class
