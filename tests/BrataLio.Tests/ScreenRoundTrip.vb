''' <summary>
''' The settings screens' common job: an edit on a screen goes into the radio data, File Save
''' writes it, and opening the file again shows it on the screen.
''' </summary>
Public Module ScreenRoundTrip

    ''' <summary>
    ''' Starts behind the open-code gate, opens the blank file the program ships (File Open fills
    ''' every screen), runs the edit the way a user makes it, saves the data to a file, opens the
    ''' blank file again and then the saved file.
    ''' </summary>
    Public Sub EditSaveAndReopen(edit As Action)
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        Dim strBlank As String = Path.Combine(Windows.Forms.Application.StartupPath, "Data", "Blank_102.la102")
        Assert.True(DpmrOpenFile(strBlank))
        Dim iErrCnt As Integer = giErrCntTotal

        edit()
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "roundtrip_" & Guid.NewGuid().ToString("N") & ".la102")
        Assert.True(DpmrSaveFileOp(gbytMcuFlash, strPath))
        Assert.True(DpmrOpenFile(strBlank))
        Assert.True(DpmrOpenFile(strPath))
        File.Delete(strPath)
        Assert.Equal(iErrCnt, giErrCntTotal)
    End Sub

    ''' <summary>The main window after the start sequence behind the open-code gate, option mask cleared and radio data set to &HEE.</summary>
    Public Function MainWindowBehindTheGate() As frmMultiMain
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        giPcProgramOptMask = 0
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        For i As Integer = 0 To MCU_FLASH_CNT - 1
            gbytMcuFlash(i) = &HEE
        Next
        Return frm
    End Function

    ''' <summary>The main window with the DMR extension switched on in the settings ([DMR_ExtSet] DMR_Func).</summary>
    Public Function MainWindowWithDmr() As frmMultiMain
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        WriteIni("DMR_ExtSet", "DMR_Func", "False")
        Return frm
    End Function

    ''' <summary>Clicks the main window's tree node with this tag, as the mouse does.</summary>
    Public Sub ClickNode(ByVal frm As frmMultiMain, ByVal iTag As Integer)
        Dim node As TreeNode = frm.tvMultiMain.Nodes.Find(CStr(iTag), True)(0)
        Dim miClick As MethodInfo = GetType(frmMultiMain).GetMethod("tvMultiMain_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        miClick.Invoke(frm, {frm.tvMultiMain, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>Raises a screen's Load or Activated, which the hidden main window never gives it.</summary>
    Public Sub Raise(ByVal frmScreen As Form, ByVal strEvent As String)
        GetType(Form).GetMethod("On" & strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmScreen, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a control's Click, which a control on a hidden screen doesn't take from PerformClick.</summary>
    Public Sub Click(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a control's LostFocus, as leaving the box does.</summary>
    Public Sub LeaveBox(ByVal ctl As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>The grid's row headers and cells as text, one row a line.</summary>
    Public Function GridText(ByVal dgv As DataGridView) As String
        Dim sb As New System.Text.StringBuilder
        For Each row As DataGridViewRow In dgv.Rows
            sb.Append(CStr(row.HeaderCell.Value)).Append("|")
            For Each cell As DataGridViewCell In row.Cells
                sb.Append(CStr(cell.Value)).Append("|")
            Next
            sb.AppendLine()
        Next
        Return sb.ToString()
    End Function

End Module
