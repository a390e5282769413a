' Edits DTMF encoder settings by writing each control's value straight into the shared
' gbytMcuFlash byte image, at offsets 78 to 81 past modChannel.giSETMOMDE_ADDR_START. The two code
' text boxes go through DtmfStrToCode and DtmfCodeToStr with DTMF_BOT and DTMF_EOT. Every change
' handler exits while giPcProgramOptMask is nonzero. Handlers shared by several controls tell them
' apart by their Tag value.
Imports System.Math
Imports Microsoft.VisualBasic

Public Class frmDtmfEnc
    Private Sub frmDtmfEnc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask before DtmfEncInitOp fills the controls means the change events fired
        ' during setup are ignored, so setup does not write back into the image. The Dec call must
        ' come after the init call.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modDtmfEnc.DtmfEncInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub frmDtmfEnc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub chkDtmfEnc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDtmfEnc_0.CheckedChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' The Tag is read as an integer. Only Tag 0 is handled, which maps the checkbox to byte 78
        ' as 1 or 0.
        Index = CInt(CType(sender, CheckBox).Tag)
        Select Case Index
            Case 0 : If chkDtmfEnc_0.Checked = True Then
                    gbytMcuFlash(modChannel.giSETMOMDE_ADDR_START + 78) = 1
                Else
                    gbytMcuFlash(modChannel.giSETMOMDE_ADDR_START + 78) = 0
                End If
        End Select
    End Sub

    Private Sub cboDtmfEnc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDtmfEnc_2.SelectedIndexChanged, cboDtmfEnc_1.SelectedIndexChanged, cboDtmfEnc_0.SelectedIndexChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            ' Each selected index is stored with a fixed offset. Here it is stored as is, while
            ' index 0 stores 10 for Tag 1 and 4 for Tag 2.
            Case 0 : gbytMcuFlash(modChannel.giSETMOMDE_ADDR_START + 79) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 1 : gbytMcuFlash(modChannel.giSETMOMDE_ADDR_START + 80) = CByte(CType(sender, ComboBox).SelectedIndex + 10)
            Case 2 : gbytMcuFlash(modChannel.giSETMOMDE_ADDR_START + 81) = CByte(CType(sender, ComboBox).SelectedIndex + 4)
        End Select
    End Sub

    Private Sub txtDtmfEnc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtmfEnc_1.KeyPress, txtDtmfEnc_0.KeyPress
        Dim bKillKey As Boolean = False

        Select Case e.KeyChar
            ' These keys pass through unchanged.
            Case "0"c To "9"c, "A"c, "B"c, "C"c, "D"c, "*"c, "#"c, " "c
            ' Lowercase a to d become uppercase, E/e maps to * and F/f maps to #, so typing "e1f"
            ' gives "*1#".
            Case "a"c
                e.KeyChar = "A"c
            Case "b"c
                e.KeyChar = "B"c
            Case "c"c
                e.KeyChar = "C"c
            Case "d"c
                e.KeyChar = "D"c
            Case "E"c, "e"c
                e.KeyChar = "*"c
            Case "F"c, "f"c
                e.KeyChar = "#"c
            ' Backspace is allowed so that editing still works. Any other key is swallowed by
            ' setting Handled.
            Case ChrW(Keys.Back)
            Case Else : bKillKey = True
        End Select
        e.Handled = bKillKey
    End Sub

    Private Sub txtDtmfEnc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtmfEnc_1.LostFocus, txtDtmfEnc_0.LostFocus
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            ' On leaving a box, its text is replaced by the string DtmfCodeToStr rebuilds from the
            ' stored code.
            Case 0 : txtDtmfEnc_0.Text = DtmfCodeToStr(DTMF_BOT)
            Case 1 : txtDtmfEnc_1.Text = DtmfCodeToStr(DTMF_EOT)
        End Select
    End Sub

    Private Sub txtDtmfEnc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtmfEnc_1.TextChanged, txtDtmfEnc_0.TextChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            ' Each edit re-encodes the box's whole text into its code buffer.
            Case 0 : DtmfStrToCode(DTMF_BOT, txtDtmfEnc_0.Text)
            Case 1 : DtmfStrToCode(DTMF_EOT, txtDtmfEnc_1.Text)
        End Select
    End Sub


End Class
