''' <summary>
''' Watches mouse-move messages before dispatch and, when one lands on the drop-down list of an open
''' combo box in DmrConfigModule.OptControls, passes the list handle, the pointer's vertical
''' position and the control's index to DmrConfigModule.HoverListItem.
''' </summary>
Class ComboBoxDropDownFilter
    Implements System.Windows.Forms.IMessageFilter

    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage

        Const WM_MOUSEMOVE As Integer = 512

        If m.Msg = WM_MOUSEMOVE Then
            Dim i As Integer
            For i = 0 To DmrConfigModule.OptControls.Length - 1
                If TypeOf DmrConfigModule.OptControls(i) Is ComboBox Then
                    Dim cb As ComboBox = CType(DmrConfigModule.OptControls(i), ComboBox)
                    If cb.DroppedDown Then
                        Dim h As System.IntPtr = DmrConfigModule.GetComboDropListHandle(cb)
                        If h <> IntPtr.Zero AndAlso m.HWnd = h Then
                            ' Shift binds tighter than And, so this takes LParam's high word, the
                            ' client y coordinate; for example, an LParam of 0x00280010 gives 40.
                            DmrConfigModule.HoverListItem(m.HWnd, m.LParam.ToInt32 >> 16 And 65535, i)
                        End If
                    End If
                End If
            Next
        End If

        Return False ' let message propagate normally

    End Function

End Class
