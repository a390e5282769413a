' Connects a DTMF decoding settings form to the shared gbytMcuFlash image and the DTMF code
' stores. Combo boxes and a check box write single bytes at fixed offsets from
' giSETMOMDE_ADDR_START. Three text boxes hold the ID, stun and active codes. Each keystroke is
' filtered, each edit is stored, and on leaving a box the text is rebuilt from the stored code and
' checked. Handlers act only while giPcProgramOptMask is 0, so code that calls ProgramOptMask_Inc
' before changing controls keeps its own changes from being written back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class frmDtmfDec

    Private Sub frmDtmfDec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim In_FormIcon As Icon
        ProgramOptMask_Inc()
        '加载小图标
        In_FormIcon = New System.Drawing.Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = In_FormIcon

        ' Runs between ProgramOptMask_Inc and ProgramOptMask_Dec, so filling the controls from
        ' stored settings does not trigger the write-back handlers.
        DtmfDecInitOp()
        ProgramOptMask_Dec()

    End Sub

    Private Sub frmDtmfDec_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub cboDtmfDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDtmfDec_0.SelectedIndexChanged, cboDtmfDec_1.SelectedIndexChanged, cboDtmfDec_3.SelectedIndexChanged, cboDtmfDec_4.SelectedIndexChanged
        If giPcProgramOptMask = 0 Then

            ' The Tag selects the flash byte: 0 goes to offset 83, 1 to 82, 3 to 84 and 4 to 85;
            ' Tag 2 writes nothing. The stored value is the selected list index.
            Select Case CInt(CType(sender, ComboBox).Tag)
                Case 0
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 83) = CType(sender, ComboBox).SelectedIndex
                Case 1
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 82) = CType(sender, ComboBox).SelectedIndex
                Case 2
                Case 3
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 84) = CType(sender, ComboBox).SelectedIndex
                Case 4
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 85) = CType(sender, ComboBox).SelectedIndex
            End Select
        End If
    End Sub

    Private Sub txtDtmfDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtmfDec_2.KeyPress, txtDtmfDec_1.KeyPress, txtDtmfDec_0.KeyPress

        Dim Cancel As Boolean = False
        ' Accepts digits, A to D, star, hash and backspace. Lowercase a to d are upper-cased, and
        ' E or F in either case become star and hash. Any other key is swallowed through
        ' e.Handled.
        Select Case e.KeyChar
            Case "0" To "9"
            Case "A", "B", "C", "D", "*", "#"

            Case "a"
                e.KeyChar = "A"
            Case "b"
                e.KeyChar = "B"
            Case "c"
                e.KeyChar = "C"
            Case "d"
                e.KeyChar = "D"
            Case "E", "e"
                e.KeyChar = "*"
            Case "F", "f"
                e.KeyChar = "#"
            Case Chr(8)
            Case Else
                Cancel = True
        End Select
        e.Handled = Cancel

    End Sub

    Private Sub txtDtmfDec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtmfDec_2.LostFocus, txtDtmfDec_1.LostFocus, txtDtmfDec_0.LostFocus

        Dim intI As Integer

        If giPcProgramOptMask = 0 Then

            ' Raises the mask so that setting Text below does not run txtDtmfDec_TextChanged. That
            ' is why the code calls DtmfStrToCode itself wherever it clears a box.
            ProgramOptMask_Inc()

            Select Case CInt(CType(sender, TextBox).Tag)

                Case 0 'ID码
                    ' Rebuilds the text from the stored ID code, so the box shows the form
                    ' DtmfCodeToStr produces. A non-empty ID that matches the stun or active text
                    ' is cleared, and focus goes back to the box.
                    txtDtmfDec_0.Text = DtmfCodeToStr(DTMF_ID)
                    If txtDtmfDec_0.Text <> "" Then
                        If txtDtmfDec_0.Text = txtDtmfDec_1.Text Or txtDtmfDec_0.Text = txtDtmfDec_2.Text Then
                            MsgBox(mstrSoftFace(1258) & mstrSoftFace(288), MsgBoxStyle.OkOnly, mstrSoftFace(70))
                            txtDtmfDec_0.Text = ""
                            DtmfStrToCode(DTMF_ID, txtDtmfDec_0.Text)
                            txtDtmfDec_0.Focus()
                        End If
                    End If

                Case 1
                    txtDtmfDec_1.Text = DtmfCodeToStr(DTMF_STUN)
                    ' Stun codes shorter than 6 characters are dropped. So are codes made of one
                    ' repeated character, such as 111111, because the loop finds no character that
                    ' differs from the first.
                    If Len(txtDtmfDec_1.Text) < 6 Then
                        txtDtmfDec_1.Text = ""
                    End If
                    If Len(txtDtmfDec_1.Text) >= 6 Then
                        Dim Out_Same As Boolean
                        Out_Same = True
                        For intI = 2 To Len(txtDtmfDec_1.Text)
                            If Mid(txtDtmfDec_1.Text, 1, 1) <> Mid(txtDtmfDec_1.Text, intI, 1) Then
                                Out_Same = False
                                Exit For
                            End If
                        Next
                        If Out_Same = True Then txtDtmfDec_1.Text = ""
                    End If
                    ' An empty result is written back, so the stored stun code is cleared as well.
                    If txtDtmfDec_1.Text = "" Then DtmfStrToCode(DTMF_STUN, txtDtmfDec_1.Text)
                    If txtDtmfDec_1.Text <> "" Then
                        If txtDtmfDec_1.Text = txtDtmfDec_0.Text Or txtDtmfDec_1.Text = txtDtmfDec_2.Text Then
                            MsgBox(mstrSoftFace(1264) & mstrSoftFace(288), MsgBoxStyle.OkOnly, mstrSoftFace(70))
                            txtDtmfDec_1.Text = ""
                            DtmfStrToCode(DTMF_STUN, txtDtmfDec_1.Text)
                            txtDtmfDec_1.Focus()
                        End If
                    End If

                Case 2
                    ' Follows the same rules as the stun code: at least 6 characters, not all the
                    ' same, and different from the ID and stun texts.
                    txtDtmfDec_2.Text = DtmfCodeToStr(DTMF_ACTIVE)
                    If Len(txtDtmfDec_2.Text) < 6 Then
                        txtDtmfDec_2.Text = ""
                    End If
                    If Len(txtDtmfDec_2.Text) >= 6 Then
                        Dim Out_Same As Boolean
                        Out_Same = True
                        For intI = 2 To Len(txtDtmfDec_2.Text)
                            If Mid(txtDtmfDec_2.Text, 1, 1) <> Mid(txtDtmfDec_2.Text, intI, 1) Then
                                Out_Same = False
                                Exit For
                            End If
                        Next
                        If Out_Same = True Then txtDtmfDec_2.Text = ""
                    End If
                    If txtDtmfDec_2.Text = "" Then DtmfStrToCode(DTMF_ACTIVE, txtDtmfDec_2.Text)
                    If txtDtmfDec_2.Text <> "" Then
                        If txtDtmfDec_2.Text = txtDtmfDec_0.Text Or txtDtmfDec_2.Text = txtDtmfDec_1.Text Then
                            MsgBox(mstrSoftFace(1265) & mstrSoftFace(288), MsgBoxStyle.OkOnly, mstrSoftFace(70))
                            txtDtmfDec_2.Text = ""
                            DtmfStrToCode(DTMF_ACTIVE, txtDtmfDec_2.Text)
                            txtDtmfDec_2.Focus()
                        End If
                    End If
            End Select
            ' Lowers the mask again. Every Case path reaches this line, so the mask is always
            ' restored after a lost-focus check.
            ProgramOptMask_Dec()
        End If

    End Sub

    ''' <summary>
    ''' Stores each edit straight into the matching code buffer through DtmfStrToCode, with the Tag
    ''' choosing the ID, stun or active store.
    ''' </summary>
    Private Sub txtDtmfDec_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtmfDec_2.TextChanged, txtDtmfDec_1.TextChanged, txtDtmfDec_0.TextChanged
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, TextBox).Tag)

                Case 0
                    DtmfStrToCode(DTMF_ID, txtDtmfDec_0.Text)
                Case 1
                    DtmfStrToCode(DTMF_STUN, txtDtmfDec_1.Text)
                Case 2
                    DtmfStrToCode(DTMF_ACTIVE, txtDtmfDec_2.Text)
            End Select
        End If
    End Sub


    Private Sub chkDtmfDec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDtmfDec_0.CheckedChanged

        If giPcProgramOptMask = 0 Then
            ' Tag 0 stores the check box state as 1 or 0 at flash offset 45.
            Select Case CInt(CType(sender, CheckBox).Tag)

                Case 0
                    If CType(sender, CheckBox).Checked Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 45) = 1
                    Else
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 45) = 0
                    End If

            End Select
        End If
    End Sub
End Class
