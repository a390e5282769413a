''' <summary>
''' Manages icon data operations. On load it applies the software settings and picks a default icon
''' model. Five buttons share one handler that dispatches on each button's Tag, and the combo box
''' stores its selected index in gstrIconModel. Both handlers do nothing while giPcProgramOptMask is
''' nonzero, and otherwise reset giComErrCnt before acting.
''' </summary>
Public Class frmIconOp

    Private Sub frmIconOp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' *************   获取软件设置  *************
        InitSoftSet()
        ' Index 31 is set only when the combo still has no selection after the settings are
        ' applied.
        If cboIconOp_0.SelectedIndex < 0 Then
            cboIconOp_0.SelectedIndex = 31
        End If

    End Sub

    Private Sub btnIconOp_Click(sender As Object, e As EventArgs) _
                Handles btnIconOp_0.Click, btnIconOp_1.Click, _
                        btnIconOp_2.Click, btnIconOp_3.Click, _
                        btnIconOp_4.Click

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        giComErrCnt = 0

        ' CInt throws if a button's Tag is not numeric. Tags outside 0–4 fall through to the empty
        ' Case Else.
        Select Case CInt(DirectCast(sender, Button).Tag)
            Case 0
                ' 生成图标数据 然后保存到文件
                IconOp_IconToDat(txtIconOp_1.Text)

            Case 1
                WrIconInterface()

            Case 2
                gstrSaveFileAddr(0) = ""
                Dim i As Integer = cboIconOp_0.SelectedIndex
                ' The save filter follows the selected model: index 3 gives
                ' "Dat(*.Icon3)|*.Icon3".
                gstrAdjFilterFile = "Dat(*.Icon" & i & ")|*.Icon" & i
                DpmrSaveFile()

            Case 3
                FrmAdjMode_Btn4_Port()
            Case 4
                IcopOp_OpenIconFile()
            Case Else
        End Select
    End Sub

    Private Sub cboIconOp_SelectedIndexChanged(sender As Object, e As EventArgs) _
                    Handles cboIconOp_0.SelectedIndexChanged

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        giComErrCnt = 0

        Select Case CInt(DirectCast(sender, ComboBox).Tag)
            Case 0
                gstrIconModel = cboIconOp_0.SelectedIndex

        End Select

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub txtIconOp_0_TextChanged(sender As Object, e As EventArgs) Handles txtIconOp_0.TextChanged


    End Sub
End Class
