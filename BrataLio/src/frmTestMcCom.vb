''' <summary>
''' A serial test form: each toggle of its four checkboxes, when giPcProgramOptMask is zero and
''' chkTestMcCom_0 is checked, passes the number in txtTestMcCom_0 and the delay in txtTestMcCom_1
''' to TestMcCom_DatSend once per checked channel. Loading sets program mode 1 and, unless adjust
''' mode is enabled, initialises settings for gi_RADIO_MODEL.
''' </summary>
Public Class frmTestMcCom

    Private Sub frmTestMcCom_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetProgramMode(1)
        If gbAdjModeEnable = False Then
            Call InitSoftSet()
            Call SetSoftModel(gi_RADIO_MODEL)
            ' With giModel = 3 the filter becomes "Dat(*.la3)|*.la3": one description part and one
            ' pattern part.
            gstrAdjFilterFile = "Dat(*.la" & giModel & ")|*.la" & giModel
        End If

        btnTestMcCom_0.Text = gstrPortName & "  " & giComBps
    End Sub

    Private Sub chkTestMcCom_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTestMcCom_0.CheckedChanged, chkTestMcCom_1.CheckedChanged, chkTestMcCom_2.CheckedChanged, chkTestMcCom_3.CheckedChanged

        ' Changes made while the mask is nonzero send nothing.
        If (giPcProgramOptMask = 0) Then
            Call DelayNms(100, 1)

            Dim iDelay As Integer
            Dim iNo As Integer

            ' Nothing is sent if either text box is empty or not numeric.
            If Not IsNumeric(txtTestMcCom_1.Text) OrElse Not IsNumeric(txtTestMcCom_0.Text) Then Exit Sub
            iDelay = CInt(txtTestMcCom_1.Text)
            iNo = CInt(CType(sender, CheckBox).Tag)

            ' Toggling any box, even unchecking one, resends to every channel still checked, in
            ' the order 0, 1, 2.
            If chkTestMcCom_0.Checked = True Then
                If chkTestMcCom_1.Checked = True Then
                    Call TestMcCom_DatSend(CInt(txtTestMcCom_0.Text), iDelay, 0)
                End If

                If chkTestMcCom_2.Checked = True Then
                    Call TestMcCom_DatSend(CInt(txtTestMcCom_0.Text), iDelay, 1)
                End If

                If chkTestMcCom_3.Checked = True Then
                    Call TestMcCom_DatSend(CInt(txtTestMcCom_0.Text), iDelay, 2)
                End If


            End If

        End If

    End Sub

    Private Sub btnTestMcCom_0_Click(sender As System.Object, e As System.EventArgs) Handles btnTestMcCom_0.Click
        Call FrmAdjMode_Btn4_Port()
        ' The caption is read again after the port call so it shows the current port and rate.
        btnTestMcCom_0.Text = gstrPortName & "  " & giComBps
    End Sub
End Class
