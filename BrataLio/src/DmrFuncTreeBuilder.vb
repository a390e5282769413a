' Builds the main form's function tree from up to 80 INI entries in the DMR_FormTreeView section,
' all under a fixed master node tagged 30000. Each entry, cut at any semicolon, is split on
' underscores into role, tag, text index, image and selected image. The role picks the parent
' node, using the last MasterRoot node and the node built just before. Text comparison makes
' "NONE" and the role names match regardless of case.
Option Compare Text

Module DmrFuncTreeBuilder

    Public Const DMRFUNC_EXT_CFG_PARA_COL_LEN = 12
    Public Function InitFormTreeView() As Boolean
        On Error GoTo FatalError

        My.Forms.frmMultiMain.tvMultiMain.BeginUpdate()
        My.Forms.frmMultiMain.tvMultiMain.Nodes.Clear()

        Dim str As String
        Dim loopIdx As Integer
        Dim parts As String()

        Dim tvnMaster As New TreeNode
        tvnMaster.Tag = 30000
        tvnMaster.Name = tvnMaster.Tag
        tvnMaster.Text = ResourceStrings.AppWords(1608)
        My.Forms.frmMultiMain.tvMultiMain.Nodes.Add(tvnMaster)

        Dim tvnBranchRoot As TreeNode = Nothing
        Dim tvnBeforeRoot As TreeNode = Nothing
        ' Missing or blank slots are skipped, so entries need not be contiguous.
        For loopIdx = 0 To 79
            str = SettingsStore.Ini_GetString("DMR_FormTreeView", "FormTv_" & RadioMemory.ConvertNumericToString(loopIdx, "0", 3))
            If Not String.IsNullOrEmpty(str) Then
                ' Text after a semicolon is a trailing note, e.g. "MasterRoot_100_5_1_2;x" keeps
                ' "MasterRoot_100_5_1_2".
                Dim semiPos = str.IndexOf(";")
                If semiPos >= 0 Then
                    str = str.Substring(0, semiPos).Trim
                Else
                    str = str.Trim
                End If
                If Not String.IsNullOrEmpty(str) Then
                    parts = str.Split(New Char() {"_"c})
                    ' Entries with fewer than five fields are skipped and extra fields are
                    ' ignored; a non-numeric tag or text index makes CInt fail and jumps to
                    ' FatalError.
                    If parts.Length >= 5 Then
                        Dim part1 = parts(0)
                        Dim part2 = CInt(parts(1))
                        Dim part3 = CInt(parts(2))
                        Dim part4 = parts(3)
                        Dim part5 = parts(4)
                        Dim tvn As New TreeNode
                        tvn.Tag = part2
                        ' The key mirrors the tag so the node can be found by name.
                        tvn.Name = tvn.Tag
                        tvn.Text = ResourceStrings.AppWords(part3)
                        If part4 <> "NONE" Then tvn.ImageIndex = part4
                        If part5 <> "NONE" Then tvn.SelectedImageIndex = part5
                        Select Case part1
                            ' A MasterRoot node hangs under the master and becomes the parent for
                            ' later BranchRoot entries.
                            Case "MasterRoot"
                                tvnMaster.Nodes.Add(tvn)
                                tvnBranchRoot = tvn
                            Case "BranchRoot"
                                If tvnBranchRoot IsNot Nothing Then
                                    tvnBranchRoot.Nodes.Add(tvn)
                                Else
                                    tvnMaster.Nodes.Add(tvn)
                                End If
                            Case "BeforeRoot"
                                ' A BeforeRoot node becomes a sibling of the node built just
                                ' before it.
                                If tvnBeforeRoot IsNot Nothing AndAlso tvnBeforeRoot.Parent IsNot Nothing Then
                                    tvnBeforeRoot.Parent.Nodes.Add(tvn)
                                Else
                                    If tvnBranchRoot IsNot Nothing Then
                                        tvnBranchRoot.Nodes.Add(tvn) '//  向树形结构中添加新的树节点
                                    Else
                                        tvnMaster.Nodes.Add(tvn) '//  向树形结构中添加新的树节点
                                    End If
                                End If
                            Case Else
                                tvnMaster.Nodes.Add(tvn) '//  向树形结构中添加新的树节点
                        End Select
                        ' Every built node, whatever its role, is the reference for the next
                        ' BeforeRoot entry.
                        tvnBeforeRoot = tvn
                    End If
                End If
            End If
        Next
        My.Forms.frmMultiMain.tvMultiMain.ExpandAll() '//  展开所有树节点
        My.Forms.frmMultiMain.tvMultiMain.EndUpdate()
        ' Returning here keeps the success path out of the error handler below.
        Return True
FatalError:
        ' Ending the update here unfreezes the tree, which keeps whatever nodes were added before
        ' the failure.
        My.Forms.frmMultiMain.tvMultiMain.EndUpdate()
        AppLogger.LogError("modDmrFunc->DmrFunc_Init_FrmTreeView  261001_110810")
        Return False
    End Function

End Module
