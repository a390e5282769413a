' Rebuilds the main form's function tree from up to 80 INI entries in section DMR_FormTreeView,
' with keys built from the counter 0 to 79. Each entry's text before any semicolon is split on
' underscores into a node type, tag, caption index into mstrSoftFace, image index and
' selected-image index. Nodes hang off a fixed root tagged 30000, the latest MasterRoot or the
' previous node, so entry order decides the shape. BeginUpdate is matched by EndUpdate on both the
' success and the error path.
Option Compare Text

Module FunctionTreeModule

    Public Const DMRFUNC_EXT_CFG_PARA_COL_LEN As Integer = 12

    Public Function InitFunctionTreeView() As Boolean

    On Error GoTo errHandle

    frmMultiMain.tvMultiMain.BeginUpdate()

    frmMultiMain.tvMultiMain.Nodes.Clear()

    Dim strEntry As String

    Dim tnRoot As TreeNode
    tnRoot = New TreeNode
    tnRoot.Tag = 30000
    tnRoot.Name = CStr(tnRoot.Tag)
    tnRoot.Text = mstrSoftFace(1608)
    frmMultiMain.tvMultiMain.Nodes.Add(tnRoot)

    Dim tnBranchRoot As TreeNode = Nothing
    Dim tnBeforeRoot As TreeNode = Nothing

    For iCnt_f As Integer = 0 To 79
        ' Missing or empty keys are skipped, so gaps in the numbering are allowed.
        strEntry = ReadIni("DMR_FormTreeView", "FormTv_" & FormatString_Left(CStr(iCnt_f), "0", 3))
        If Not String.IsNullOrEmpty(strEntry) Then
            Dim lIndexLabel As Integer
            ' Anything from the first semicolon on is a trailing note and is dropped.
            lIndexLabel = strEntry.IndexOf(";")
            If lIndexLabel >= 0 Then
                strEntry = strEntry.Substring(0, lIndexLabel).Trim()
            Else
                strEntry = strEntry.Trim()
            End If
            If Not String.IsNullOrEmpty(strEntry) Then
                'MasterRoot_30000_1608_32_32
                Dim asTmp() As String = strEntry.Split("_"c)
                ' Entries with fewer than five fields are ignored. For example,
                ' MasterRoot_30000_1608_32_32 yields tag 30000, caption mstrSoftFace(1608) and
                ' both images 32. A non-numeric field makes CInt fail and jumps to errHandle,
                ' which abandons the remaining entries.
                If asTmp.Length >= 5 Then
                    Dim sTreeNodeType As String = asTmp(0)
                    Dim iTreeNodeTag As Integer = CInt(asTmp(1))
                    Dim iTreeNodeText As Integer = CInt(asTmp(2))
                    Dim sImageIndex As String = asTmp(3)
                    Dim sSelectedImageIndex As String = asTmp(4)

                    Dim TvNode As New TreeNode
                    TvNode.Tag = iTreeNodeTag
                    TvNode.Name = CStr(iTreeNodeTag)
                    TvNode.Text = mstrSoftFace(iTreeNodeText)
                    ' NONE keeps the TreeView's default image.
                    If sImageIndex <> "NONE" Then
                        TvNode.ImageIndex = CInt(sImageIndex)
                    End If
                    If sSelectedImageIndex <> "NONE" Then
                        TvNode.SelectedImageIndex = CInt(sSelectedImageIndex)
                    End If
                    Select Case sTreeNodeType
                        ' A MasterRoot goes under the fixed root and becomes the parent for the
                        ' BranchRoot entries that follow it.
                        Case "MasterRoot"
                            tnRoot.Nodes.Add(TvNode)
                            tnBranchRoot = TvNode
                        Case "BranchRoot"
                            If tnBranchRoot IsNot Nothing Then
                                tnBranchRoot.Nodes.Add(TvNode)
                            Else
                                tnRoot.Nodes.Add(TvNode)
                            End If
                        ' A BeforeRoot becomes a sibling of the previous entry's node. When there
                        ' is none, it falls back to the current MasterRoot or the fixed root.
                        Case "BeforeRoot"
                            If tnBeforeRoot IsNot Nothing AndAlso tnBeforeRoot.Parent IsNot Nothing Then
                                tnBeforeRoot.Parent.Nodes.Add(TvNode)
                            Else
                                If tnBranchRoot IsNot Nothing Then
                                    tnBranchRoot.Nodes.Add(TvNode)
                                Else
                                    tnRoot.Nodes.Add(TvNode)
                                End If
                            End If
                        ' Unrecognised types go directly under the fixed root.
                        Case Else
                            tnRoot.Nodes.Add(TvNode)
                    End Select
                    ' Every added node, of any type, becomes the reference for a following
                    ' BeforeRoot.
                    tnBeforeRoot = TvNode
                End If
            End If
        End If
    Next

    frmMultiMain.tvMultiMain.ExpandAll()

    frmMultiMain.tvMultiMain.EndUpdate()

    InitFunctionTreeView = True
    Exit Function

errHandle:
    ' Restores painting after a failure, and the function returns False.
    frmMultiMain.tvMultiMain.EndUpdate()
    ShowErr("modDmrFunc->DmrFunc_Init_FrmTreeView  261001_110810")
End Function

End Module
