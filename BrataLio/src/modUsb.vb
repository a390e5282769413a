' Reports an operation status on the USB form: each message replaces the label text and is added,
' numbered and time-stamped, to a running log list.
Option Explicit On
Option Strict On

Imports System.IO.Ports

Module modUsb

    Public giUsb_OpStatusCnt As Integer
    Public usbcdcSerialPort As New SerialPort

    Public Function Usb_SetOpStatus(strOpStatus As String) As Boolean

        On Error GoTo _Error

        frmUsb.lblUsb_0.Text = strOpStatus
        giUsb_OpStatusCnt += 1
        frmUsb.lstUsb_0.Items.Add(DateTime.Now & " -- " & FormatString_Left(CStr(giUsb_OpStatusCnt), "0", 4) & " : " & strOpStatus)
        ' Selecting the newest entry keeps it in view.
        frmUsb.lstUsb_0.SelectedItem = frmUsb.lstUsb_0.Items(frmUsb.lstUsb_0.Items.Count - 1)
        Return True

_Error:
        MsgBox("240808-224901", vbCritical, mstrSoftFace(70))
        Return False
    End Function

End Module
