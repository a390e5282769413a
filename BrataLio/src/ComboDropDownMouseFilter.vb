''' <summary>
''' Message filter that, while the scan-list combo box is dropped down, passes the high word of the
''' LParam of matching messages sent to that combo's window to a native helper.
''' </summary>
Friend Class ComboDropDownMouseFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = &H200 Then
            ' only monitor combobox of scan-list
            If frmDmrScanList.cboDmrScanList_1000.DroppedDown AndAlso m.HWnd = NativeMethods2._644(frmDmrScanList.cboDmrScanList_1000) Then
                ' Subitemidx from mouse-coordinates
                NativeMethods2._645(m.HWnd, m.LParam.ToInt32 >> 16 And 65535)
            End If
        End If
        ' Returning False lets every message, including ones acted on above, continue to normal
        ' dispatch.
        Return False
    End Function
End Class
