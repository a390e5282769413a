''' <summary>
''' Gates program startup behind a typed code that must match one of a fixed list of entries. On
''' load the form starts a 60-second countdown. Each edit of the text box restarts a 15-second
''' countdown and checks the code at once. A timer tick or a button click also runs the check and
''' then closes the form. JudgeCodeStatus writes its result to gbCodeStatus, and the closing handler
''' reads that field to either show a success caption or show an error box and end the whole
''' program.
''' </summary>
Public Class frmSoftOpenCode
    ''' <summary>
    ''' Written only by Load and JudgeCodeStatus; FormClosing reads it, so a check must run before
    ''' Close for the form to pass.
    ''' </summary>
    Public gbCodeStatus As Boolean                                                       '密码是否验证通过，true代表密码验证通过


    Private Sub frmSoftOpenCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        Call InitSoftOpenCodeFace()                                                       '初始化软件界面

        ' Turning the timer off, changing Interval and turning it on again restarts the countdown,
        ' giving 60 seconds before the tick forces a check and close.
        tmrSoftOpenCode_0.Enabled = False                                                 '初始化计时器
        tmrSoftOpenCode_0.Interval = 60000                                                '设置延迟时间为60秒
        tmrSoftOpenCode_0.Enabled = True
        ' Starts false so a close with no successful check takes the failure branch.
        gbCodeStatus = False

        Exit Sub
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->frmSoftOpenCode_Load")
    End Sub

    Private Sub frmSoftOpenCode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error GoTo ErrHandler
        ' Stops the timer so no later Tick can run another check and Close once closing has begun.
        tmrSoftOpenCode_0.Enabled = False                                                 '关闭计时器
        If gbCodeStatus = True Then
            lblSoftOpenCode_1.Text = mstrSoftFace(85)                                     '密码验证通过，启动软件界面
            DelayNms(1000, 1)
        Else
            ' End terminates the process, so any close without a match exits the program,
            ' including the user closing the window.
            MsgBox(mstrSoftFace(84), MsgBoxStyle.Critical, mstrSoftFace(70))              '密码验证未通过，退出软件
            End
        End If

        Exit Sub
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->frmSoftOpenCode_FormClosing")
    End Sub

    ''' <summary>
    ''' Fills the caption, label and button text from mstrSoftFace entries 80, 81 and 83; returns
    ''' False only if an error reaches the handler, and Load ignores the result.
    ''' </summary>
    Function InitSoftOpenCodeFace() As Boolean
        On Error GoTo ErrHandler

        Me.Text = mstrSoftFace(80)
        lblSoftOpenCode_0.Text = mstrSoftFace(81)

        btnSoftOpenCode_0.Text = mstrSoftFace(83)

        Return (True)
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->InitSoftOpenCodeFace")
        Return (False)
    End Function

    Private Sub txtSoftOpenCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSoftOpenCode_0.TextChanged
        On Error GoTo ErrHandler
        Dim iInd As Integer
        iInd = DirectCast(sender, TextBox).Tag

        Select Case iInd
            Case 0
                ' Each keystroke restarts a 15-second idle window, so steady typing keeps the form
                ' open.
                tmrSoftOpenCode_0.Enabled = False                                                   '停止计时器
                tmrSoftOpenCode_0.Interval = 15000                                                  '设置延迟时间为15秒
                tmrSoftOpenCode_0.Enabled = True

                ' Upper-casing both the input and each entry makes the match case-insensitive,
                ' e.g. "abc" matches an entry "ABC".
                Call JudgeCodeStatus(txtSoftOpenCode_0.Text.ToUpper())                              '判断密码
                ' Only a match closes early; a non-match leaves the form open until the timer or
                ' button closes it.
                If gbCodeStatus = True Then
                    Me.Close()
                    Exit Sub
                End If
            Case Else
        End Select
       
        Exit Sub
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->txtSoftOpenCode_TextChanged")
    End Sub

    Private Sub tmrSoftOpenCode_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrSoftOpenCode_0.Tick
        On Error GoTo ErrHandler
        Dim iInd As Integer
        iInd = DirectCast(sender, Timer).Tag

        Select Case iInd
            Case 0
                Call JudgeCodeStatus(txtSoftOpenCode_0.Text.ToUpper())                              '判断密码
                ' Closes whether or not the check passed; FormClosing then chooses between
                ' continuing and ending the program.
                Me.Close()
            Case Else
        End Select

        Exit Sub
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->tmrSoftOpenCode_Tick")

    End Sub

    Private Sub btnSoftOpenCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSoftOpenCode_0.Click
        On Error GoTo ErrHandler
        Dim iInd As Integer
        iInd = DirectCast(sender, Button).Tag
        Select Case iInd
            Case 0
                Call JudgeCodeStatus(txtSoftOpenCode_0.Text.ToUpper())                              '判断密码
                ' Same as the tick: one check, then an unconditional close.
                Me.Close()
            Case Else
        End Select

        Exit Sub
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->txtSoftOpenCode_TextChanged")

    End Sub

    ''' <summary>
    ''' Linear scan over 13 entries; stops at the first match and both stores and returns the
    ''' result.
    ''' </summary>
    Function JudgeCodeStatus(ByVal strInput As String) As Boolean
        Dim strCodeArray(12) As String
        Dim ind As Integer
        On Error GoTo ErrHandler

        strCodeArray(0) = "<PASSWORD_0>"
        strCodeArray(1) = "<PASSWORD_1>"
        strCodeArray(2) = "<PASSWORD_2>"
        strCodeArray(3) = "<PASSWORD_3>"
        strCodeArray(4) = "<PASSWORD_4>"
        strCodeArray(5) = "<PASSWORD_5>"
        strCodeArray(6) = "<PASSWORD_6>"
        strCodeArray(7) = "<PASSWORD_7>"
        strCodeArray(8) = "<PASSWORD_8>"
        strCodeArray(9) = "<PASSWORD_9>"
        ' Empty slots never match because the test on each entry also requires it to be non-empty.
        strCodeArray(10) = ""                                                             '这些条目用于扩充密码
        strCodeArray(11) = ""                                                             '这些条目用于扩充密码
        strCodeArray(12) = ""                                                             '这些条目用于扩充密码

        ' Cleared before the scan so an earlier success cannot carry over.
        gbCodeStatus = False
        For ind = 0 To 12
            If (strInput = strCodeArray(ind).ToUpper()) And (strCodeArray(ind) <> "") Then   '密码与密文都相同，并且密文不为空，则密码通过
                gbCodeStatus = True
                Exit For
            End If
        Next

        ' The callers ignore this return value and rely on gbCodeStatus instead.
        JudgeCodeStatus = gbCodeStatus
        Exit Function
ErrHandler:
        Call BrataLio.modShowHint.ShowErr("frmSoftOpenCode->JudgeCodeStatus")
        Return (False)

    End Function

End Class
