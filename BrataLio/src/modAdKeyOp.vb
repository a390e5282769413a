''' <summary>
''' Writes a fixed 32-byte table into the shared gbytMcuFlash image according to a key count, and
''' converts between indexes and byte values in two shared tables, arrgbytShortKeyAdVal and
''' arrgbytLongKeyAdVal, chosen by a Boolean. AdIndexToAdVal and AdAdValToIndex are inverse lookups
''' over the same arrays.
''' </summary>
Module modAdKeyOp
    '¸ù¾ÝAD¼üÊýÉèÖÃAD¼üµÄÖµ
    Function SetKeyAdVal(ByVal iAdKeyCnt As Integer) As Boolean
        ' Only this one gstrMcuSort value writes anything; for any other value the flash image is
        ' left unchanged and True is still returned.
        If (gstrMcuSort = "LYCG003") Then
            Dim m_bytFlash As Byte()
            Select Case iAdKeyCnt
                Case 3
                    m_bytFlash = New Byte() {&H0, &H0, &HAA, &H0, &HBC, &H4, &H11, &H6, &H4, &HA, &H59, &HB, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF}
                Case 4
                    m_bytFlash = New Byte() {&H0, &H0, &HAA, &H0, &H4D, &H3, &HA2, &H4, &H5E, &H7, &HB4, &H8, &H58, &HB, &HAD, &HC, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF}
                Case 5
                    m_bytFlash = New Byte() {&H0, &H0, &HAA, &H0, &HBC, &H2, &H11, &H4, &HB2, &H5, &H7, &H7, &HE1, &H8, &H36, &HA, &H3E, &HC, &H94, &HD, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF}
                Case 6
                    m_bytFlash = New Byte() {&H0, &H0, &HAA, &H0, &H0, &H2, &H55, &H3, &H72, &H4, &HC8, &H5, &H40, &H7, &H96, &H8, &HF6, &H9, &H4B, &HB, &HA7, &HC, &HFD, &HD, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF}
                ' Any count other than 3 to 6 falls back to this default table.
                Case Else
                    '¼Ù¶¨Îª4¸öAD¼ü³Ì
                    m_bytFlash = New Byte() {&H0, &H0, &HAA, &H0, &H55, &H7, &HAA, &H8, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &H0, &H0, &HFF, &HFF}
            End Select
            ' Copies the 32 bytes to offsets &HFEE0 through &HFEFF, overwriting whatever
            ' gbytMcuFlash held there.
            For i As Integer = 0 To 31
                gbytMcuFlash(&HFEE0 + i) = m_bytFlash(i)       'ÉèÖÃAD¼ü×°»»Öµ
            Next
        End If
        Return True
    End Function
    'Í¨¹ýAD¼ü×°»»ÖµË÷Òý»ñÈ¡AD¼ü×°»»Öµ
    Function AdIndexToAdVal(ByVal bShortLongPre As Boolean, ByVal iIndex As Integer) As Byte
        Dim bytKeyAdVal As Byte
        ' False selects the short table and True the long one; an index at or past the end returns
        ' 0 instead of throwing.
        If bShortLongPre = False Then
            If iIndex >= arrgbytShortKeyAdVal.Length Then
                bytKeyAdVal = 0
            Else
                bytKeyAdVal = arrgbytShortKeyAdVal(iIndex)
            End If
        Else
            If iIndex >= arrgbytLongKeyAdVal.Length Then
                bytKeyAdVal = 0
            Else
                bytKeyAdVal = arrgbytLongKeyAdVal(iIndex)
            End If
        End If
        Return bytKeyAdVal
    End Function
    'Í¨¹ýAD¼ü×°»»Öµ»ñÈ¡AD¼üË÷Òý
    Function AdAdValToIndex(ByVal bShortLongPre As Boolean, ByVal bytKeyAdVal As Byte) As Integer
        Dim bytSearch As Boolean = False
        Dim iIndex As Integer
        If bShortLongPre = False Then
            ' A linear search that stops at the first matching index, e.g. value 9 in {5, 9, 9}
            ' gives 1.
            For iIndex = 0 To arrgbytShortKeyAdVal.Length - 1
                If bytKeyAdVal = arrgbytShortKeyAdVal(iIndex) Then
                    bytSearch = True
                    Exit For
                End If
            Next
        Else
            For iIndex = 0 To arrgbytLongKeyAdVal.Length - 1
                If bytKeyAdVal = arrgbytLongKeyAdVal(iIndex) Then
                    bytSearch = True
                    Exit For
                End If
            Next
        End If
        ' After a full loop with no match iIndex equals the array length, so it is reset to 0; a
        ' miss returns the same result as a match at index 0.
        If bytSearch = False Then iIndex = 0
        Return iIndex
    End Function

End Module
