' Logs status text to frmUsb and loads the USB read and write address lists from the INI file.
' AppendLog shows the newest message on a label and appends a timestamped, numbered entry to the
' list box. LoadUsbConfig fills four combo boxes with the same address list and then sets each
' box's starting text.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.IO
Imports System.IO.Ports
Imports System.Management

Module UsbLogger
    Public LogCount As Integer

    Function AppendLog(ByVal strOpStatus As String) As Boolean
        On Error GoTo Err_Handle
        frmUsb.lblUsb_0.Text = strOpStatus
        ' LogCount grows by one on every call, so entry numbers keep increasing for the whole
        ' session.
        LogCount = LogCount + 1
        frmUsb.lstUsb_0.Items.Add(CStr(DateTime.Now) & " -- " & SoftAdjModule.PadLeftString(CStr(LogCount), "0", 4) & " : " & strOpStatus)
        ' Selecting the new last item scrolls the list box to show it.
        frmUsb.lstUsb_0.SelectedItem = frmUsb.lstUsb_0.Items(frmUsb.lstUsb_0.Items.Count - 1)

        Return True
Err_Handle:
        MsgBox("240808-224901", vbCritical, StringTable.Texts(70))
        Return False
    End Function

    Function LoadUsbConfig() As Boolean
        On Error GoTo Err_Handle
        Dim i As Integer
        Dim strTmpRead As String
        Dim strInit As String
        strInit = IniFile.IniFilePath
        ' When the INI file is missing, the combo boxes keep their current contents and the
        ' function still returns True.
        If File.Exists(strInit) = True Then
            frmUsb.cboUsb_3.Items.Clear()
            frmUsb.cboUsb_4.Items.Clear()
            frmUsb.cboUsb_5.Items.Clear()
            frmUsb.cboUsb_6.Items.Clear()
            ' Reads USB_CDC_RwAddrList_0 upward, at most 101 keys, and stops at the first key for
            ' which ReadValue returns "Error". Under Option Compare Text this check ignores case.
            For i = 0 To 100
                strTmpRead = IniFile.ReadValue("Config", "USB_CDC_RwAddrList_" & CStr(i), strInit)
                If strTmpRead = "Error" Then Exit For
                frmUsb.cboUsb_3.Items.Add(strTmpRead)
                frmUsb.cboUsb_4.Items.Add(strTmpRead)
                frmUsb.cboUsb_5.Items.Add(strTmpRead)
                frmUsb.cboUsb_6.Items.Add(strTmpRead)
            Next
            frmUsb.cboUsb_3.Text = IniFile.ReadValue("Config", "USB_CDC_RdStart", strInit)
            frmUsb.cboUsb_4.Text = IniFile.ReadValue("Config", "USB_CDC_ReadEnd", strInit)
            frmUsb.cboUsb_5.Text = IniFile.ReadValue("Config", "USB_CDC_WrStart", strInit)
            frmUsb.cboUsb_6.Text = IniFile.ReadValue("Config", "USB_CDC_WritEnd", strInit)
        End If
        Return True
Err_Handle:
        MsgBox("2024/9/17 11:04:40  Usb_InitOp", vbCritical, StringTable.Texts(70))
        Return False
    End Function

End Module
