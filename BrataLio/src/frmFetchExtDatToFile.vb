' Lists every folder under the startup path that contains ExtDat_A config, lets the user mark one
' of them with a flag file, and runs the extraction. On load it reads the conversion flag from the
' ini file and fills the list, then timer 0 starts ExtDatCommon.FetchExtDatToFile. mlistExtDatDirs
' holds the folders in the same order as the list items, so one index serves both. Timer 1 counts
' down ExtDatCommon.ExitCountdown while the exit box is checked, and ends the process at zero.
Option Compare Text

Imports System.IO

Public Class frmFetchExtDatToFile
    Private Const mcstrSelMark As String = "[已选] "
    Private Const mcstrUnselLead As String = "       "
    Private mlistExtDatDirs As New List(Of String)
    ''' <summary>
    ''' Guards the selection handler against re-entry while it rewrites the list items.
    ''' </summary>
    Private mbIgnoreSelChange As Boolean

    Private Sub frmFetchExtDatToFile_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo l_exit

        lblFetchExtDatToFile_0.Text = "正在处理,请稍候..."

        ExtDatCommon.gstrExtDatSingleConvFlag = ReadIni("Config", "ExtDat_SingleConvFlag")
        If (ExtDatCommon.gstrExtDatSingleConvFlag = "全部转化") Then
            chkFetchExtDatToFile_1.Checked = True
        End If

        LoadExtDatDirList(Application.StartupPath & "\")

        ' The fetch runs from the timer tick rather than directly in Load.
        tmrFetchExtDatToFile_0.Enabled = True
l_exit:
    End Sub

    Private Sub tmrFetchExtDatToFile_Tick(sender As Object, e As EventArgs) Handles tmrFetchExtDatToFile_0.Tick, _
        tmrFetchExtDatToFile_1.Tick
        On Error GoTo l_exit

        ' The two timers are told apart by Tag: 0 is the one-shot fetch and 1 is the exit
        ' countdown. A Tag that is not numeric jumps to l_exit.
        Select Case CInt(CType(sender, Timer).Tag)
            Case 0
                ' The timer is disabled before the fetch so that the fetch runs only once.
                tmrFetchExtDatToFile_0.Enabled = False
                ExtDatCommon.FetchExtDatToFile(Application.StartupPath & "\")
            Case 1
                If (chkFetchExtDatToFile_0.Checked) Then
                    ' For example, a countdown of 3 shows 2, 1 and 0 on successive ticks, and the
                    ' next tick ends the process.
                    If (ExtDatCommon.ExitCountdown > 0) Then
                        ExtDatCommon.ExitCountdown -= 1
                        lblFetchExtDatToFile_1.Text = "准备退出, 剩余时间: " & ExtDatCommon.ExitCountdown
                    Else
                        End
                    End If
                End If
        End Select

l_exit:
    End Sub

    Private Sub chkFetchExtDatToFile_CheckedChanged(sender As Object, e As EventArgs) Handles chkFetchExtDatToFile_1.CheckedChanged
        On Error GoTo l_exit

        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 1
                Dim strFlag As String
                If (chkFetchExtDatToFile_1.Checked) Then
                    strFlag = "全部转化"
                Else
                    strFlag = "根据文件转化"
                End If
                ExtDatCommon.gstrExtDatSingleConvFlag = strFlag
                ' Saved so that Load restores the checkbox next time. Any stored value other than
                ' 全部转化 leaves it unchecked.
                WriteIni("Config", "ExtDat_SingleConvFlag", strFlag)
        End Select

l_exit:
    End Sub

    Private Sub LoadExtDatDirList(ByVal strPath As String)
        Dim dr As String
        Dim strShow As String

        On Error GoTo l_exit

        lstFetchExtDatToFile_1.Items.Clear()
        mlistExtDatDirs.Clear()

        ' The search is recursive. An error such as an unreadable subfolder jumps to l_exit and
        ' leaves a partial list.
        For Each dr In Directory.EnumerateFiles(strPath, "ExtDatCfg_A.ini", SearchOption.AllDirectories)
            Dim strDir As String = Path.GetDirectoryName(dr)
            mlistExtDatDirs.Add(strDir)
            If My.Computer.FileSystem.FileExists( _
                Path.Combine(strDir, "ExtDat_SingleConvFlagFile.txt")) Then
                strShow = mcstrSelMark
            Else
                strShow = mcstrUnselLead
            End If
            lstFetchExtDatToFile_1.Items.Add(strShow & strDir)
        Next

l_exit:
    End Sub

    Private Sub lstFetchExtDatToFile_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lstFetchExtDatToFile_1.SelectedIndexChanged
        Dim nSel As Integer

        On Error GoTo l_exit

        nSel = lstFetchExtDatToFile_1.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected.
        If (mbIgnoreSelChange OrElse nSel < 0 OrElse nSel >= mlistExtDatDirs.Count) Then Return

        mbIgnoreSelChange = True

        'Remove all
        For Each dr As String In mlistExtDatDirs
            Dim strFlagFile As String = Path.Combine(dr, "ExtDat_SingleConvFlagFile.txt")
            If My.Computer.FileSystem.FileExists(strFlagFile) Then
                My.Computer.FileSystem.DeleteFile(strFlagFile)
            End If
        Next

        'Add one
        File.WriteAllText(Path.Combine(mlistExtDatDirs(nSel), _
            "ExtDat_SingleConvFlagFile.txt"), "")

        'Refresh list
        For i As Integer = 0 To mlistExtDatDirs.Count - 1
            Dim strDir As String = mlistExtDatDirs(i)
            Dim strShow As String
            If (i = nSel) Then
                strShow = mcstrSelMark
            Else
                strShow = mcstrUnselLead
            End If
            lstFetchExtDatToFile_1.Items(i) = strShow & strDir
        Next

        mbIgnoreSelChange = False
        Exit Sub

' The guard is cleared on error so that later selections still take effect.
l_exit:
        mbIgnoreSelChange = False
    End Sub

End Class
