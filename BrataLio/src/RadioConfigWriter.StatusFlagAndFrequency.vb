' Two routines write settings into the radio memory image at offsets from AlertToneIndex.
' SetStatusFlag overwrites a nonzero byte at offset +4 with a value picked from the UI language,
' unless the model ID pair is in its excluded list or SoftwareVersion is "False". SetFrequency
' validates a frequency string, stores it as two bytes at +19 and +20, and shows any corrected
' value on the form. Both always return True.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Module RadioConfigWriter

    Public Function SetStatusFlag() As Boolean
        Dim nIndex As Integer
        ' Language index 1 or 2 gives 1; any other index gives 2.
        Select Case ResourceStrings.LanguageIndex
            Case 1
                nIndex = 1
            Case 2
                nIndex = 1
            Case 3
                nIndex = 2
            Case Else
                nIndex = 2
        End Select
        ' A zero byte is left as zero, so this only changes a flag that is already set.
        If RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 4) <> 0 Then
            ' For several model IDs only the low six bits of the sub-ID are compared, so its top
            ' two bits are ignored.
            If Not ((VersionCheck.ModelId = &H65 And VersionCheck.ModelSubId = &H12) Or (VersionCheck.ModelId = &H66 And VersionCheck.ModelSubId = &H16) Or (VersionCheck.ModelId = &H66 And VersionCheck.ModelSubId = &H89) Or (VersionCheck.ModelId = &HBF And (VersionCheck.ModelSubId And &H3F) = &H13) Or (VersionCheck.ModelId = &HBF And (VersionCheck.ModelSubId And &H3F) = &H15) Or (VersionCheck.ModelId = &HC4 And (VersionCheck.ModelSubId And &H3F) = &H21) Or (VersionCheck.ModelId = &HC4 And (VersionCheck.ModelSubId And &H3F) = &H22) Or (VersionCheck.ModelId = &HB0 And (VersionCheck.ModelSubId And &H3F) = &H12) Or (VersionCheck.ModelId = &HB0 And (VersionCheck.ModelSubId And &H3F) = &H1D) Or (VersionCheck.ModelId = &HB0 And (VersionCheck.ModelSubId And &H3F) = &H13) Or (VersionCheck.ModelId = &HB0 And (VersionCheck.ModelSubId And &H3F) = &H14) Or (VersionCheck.ModelId = &HC4 And (VersionCheck.ModelSubId And &H3F) = &H18) Or (VersionCheck.ModelId = &HC4 And (VersionCheck.ModelSubId And &H3F) = &H1B) Or (VersionCheck.ModelId = &HBF And (VersionCheck.ModelSubId And &H3F) = &H1A) Or (VersionCheck.ModelId = &HB0 And (VersionCheck.ModelSubId And &H3F) = &H17)) Then
                If RadioConfig.SoftwareVersion <> "False" Then
                    RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 4) = CByte(nIndex)
                End If
            End If
        End If
        Return True
    End Function

    Public Function SetFrequency(ByVal strScrFre As String) As Boolean
        Dim nFre As Integer
        ' This model stores the frequency unscaled and accepts 360 to 4500.
        If RadioConfig.ModelName2 = "DXM_UV688" Then
            If strScrFre <> "" Then
                If IsNumeric(strScrFre) Then
                    nFre = CInt(strScrFre)
                    If nFre < 360 Or nFre > 4500 Then
                        nFre = 3400
                        ' A corrected value is written back to the combo box so the form matches
                        ' what is stored.
                        frmSmConfig.cboSmConfig_5.Text = CStr(nFre)
                    End If
                Else
                    nFre = 3400
                    frmSmConfig.cboSmConfig_5.Text = CStr(nFre)
                End If
                ' The high byte goes to +19 and the low byte to +20, so 3400 becomes 13 and 72.
                RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 20) = CByte((nFre Mod 256))
                RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 19) = CByte((nFre \ 256))
            End If
        Else

            ' An empty string leaves memory unchanged.
            If strScrFre <> "" Then
                If IsNumeric(strScrFre) Then
                    nFre = CInt(strScrFre)
                    If nFre < 300 Or nFre > 4000 Then
                        nFre = 3400
                        frmSmConfig.cboSmConfig_5.Text = CStr(nFre)
                    End If
                Else
                    nFre = 3400
                    frmSmConfig.cboSmConfig_5.Text = CStr(nFre)
                End If
                ' The value is scaled by 65536/18466: 3400 gives 12067, stored as 47 and 35. The
                ' largest allowed value, 4000, gives 14196, so Mod 65536 has no effect in this
                ' range.
                nFre = CInt(nFre * 65536 / 18466.0) Mod 65536
                RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 20) = CByte((nFre Mod 256))
                RadioMemory.MemoryData(RadioConfig.AlertToneIndex + 19) = CByte((nFre \ 256))
            End If
        End If
        Return True
    End Function

End Module
