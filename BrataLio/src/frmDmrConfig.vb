''' <summary>
''' Hosts a settings form whose check boxes, combo boxes and numeric fields hand their changes to
''' DmrConfigModule, which holds the edit buffer and the view logic. Load styles the tooltip, sets
''' the icon and calls LoadDmrConfig, bracketed by ProgramOptMask_Inc and ProgramOptMask_Dec. Each
''' value-change handler reads the control's Tag as an index and passes it to a buffer-write call,
''' but only while the module reports IsActive and giPcProgramOptMask is zero. Mouse-over hints take
''' their index from the last four characters of the control name instead. Later activations refresh
''' the view, and closing is blocked while CanClose is False.
''' </summary>
Public Class frmDmrConfig

    ''' <summary>
    ''' Starts True so the first Activated event, which comes right after Load has filled the view,
    ''' is let through without a redundant RefreshView; it is cleared then and never set again.
    ''' </summary>
    Private mbDmrConfig_FirstAct As Boolean = True

#Region "内部过程处理"
    Private Sub frmDmrConfig_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' When ExtFuncEnabled is False nothing below runs, so the form opens with no icon, no
        ' tooltip styling and no loaded data.
        If ModeGate.ExtFuncEnabled Then
            Call ProgramOptMask_Inc()

            Call DmrConfig_CfgTooltipStyle()

            ' The icon file must sit beside the executable; if it is missing or unreadable the
            ' Icon constructor throws and the config is never loaded.
            Dim Ic As Icon = New Icon(Application.StartupPath & "\" & "Icon.ico", 16, 16)
            Me.Icon = Ic

            Call DmrConfigModule.LoadDmrConfig()

            Call ProgramOptMask_Dec()
        End If
    End Sub
    Private Sub frmDmrConfig_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Leaving CanClose False keeps the form open on every close request, including the close
        ' button.
        If DmrConfigModule.CanClose = False Then
            e.Cancel = True
        End If
    End Sub
    Private Sub frmDmrConfig_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub
    Private Sub frmDmrConfig_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        If DmrConfigModule.IsActive = False Then Exit Sub

        If mbDmrConfig_FirstAct Then
            mbDmrConfig_FirstAct = False

        Else
            ' Runs on every activation after the first, for example when returning from another
            ' window, so changes made elsewhere show up here.
            Call DmrConfigModule.RefreshView()

        End If
    End Sub

    Private Sub DmrConfig_CfgTooltipStyle()
        With Me.tpDmrConfig_0
            ' Times are in milliseconds: a hint waits 1.2 s to appear and stays up to 15 s.
            .AutoPopDelay = 15000
            .InitialDelay = 1200
            .ReshowDelay = 1000
            .ShowAlways = True
            .IsBalloon = True

            .ToolTipIcon = ToolTipIcon.None
            .ToolTipTitle = ""

            .BackColor = Color.LightYellow
            .ForeColor = Color.DarkBlue
        End With
    End Sub

    Private Sub chkDmrConfig_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles _
             chkDmrConfig_0000.CheckedChanged, chkDmrConfig_0001.CheckedChanged, chkDmrConfig_0002.CheckedChanged, chkDmrConfig_0003.CheckedChanged, _
             chkDmrConfig_0004.CheckedChanged

        ' Events that fire before the main display is done, or while giPcProgramOptMask is nonzero,
        ' are dropped, so values set then never reach DmrConfigModule.
        If DmrConfigModule.IsActive = False Then Exit Sub
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Tag is the index passed to the module, so each control's Tag must be set to a whole
        ' number; it is not derived from the control name.
        Dim iCtrIdx As Integer = CType(sender, CheckBox).Tag

        Call DmrConfigModule.WriteCheckToBuffer(iCtrIdx)
    End Sub
    Private Sub cboDmrConfig_Click(sender As System.Object, e As System.EventArgs) Handles _
              cboDmrConfig_0001.SelectedIndexChanged, cboDmrConfig_0002.SelectedIndexChanged, cboDmrConfig_0003.SelectedIndexChanged, _
              cboDmrConfig_0005.SelectedIndexChanged

        ' Same guards as the check-box handler, so programmatic changes made during loading are
        ' not written back.
        If DmrConfigModule.IsActive = False Then Exit Sub
        If giPcProgramOptMask <> 0 Then Exit Sub

        Dim iCtrIdx As Integer = CType(sender, ComboBox).Tag

        Call DmrConfigModule.WriteOptionToBuffer(iCtrIdx)
    End Sub
    Private Sub nudDmrConfig_ValueChanged(sender As System.Object, e As System.EventArgs) Handles _
              nudDmrConfig_0000.ValueChanged, nudDmrConfig_0004.ValueChanged

        If DmrConfigModule.IsActive = False Then Exit Sub
        If giPcProgramOptMask <> 0 Then Exit Sub

        Dim iCtrIdx As Integer = CType(sender, NumericUpDown).Tag

        Call DmrConfigModule.WriteOptionToBuffer(iCtrIdx)
    End Sub

    Private Sub DmrConfigCtl_MouseEnter(sender As System.Object, e As System.EventArgs) Handles _
         chkDmrConfig_0000.MouseEnter, chkDmrConfig_0001.MouseEnter, chkDmrConfig_0002.MouseEnter, chkDmrConfig_0003.MouseEnter, _
         chkDmrConfig_0004.MouseEnter, cboDmrConfig_0001.MouseEnter, cboDmrConfig_0002.MouseEnter, cboDmrConfig_0003.MouseEnter, _
         cboDmrConfig_0005.MouseEnter, nudDmrConfig_0000.MouseEnter, nudDmrConfig_0004.MouseEnter, lblDmrConfig_0000.MouseEnter, _
         lblDmrConfig_0001.MouseEnter, lblDmrConfig_0002.MouseEnter, lblDmrConfig_0003.MouseEnter, lblDmrConfig_0004.MouseEnter, _
         lblDmrConfig_0005.MouseEnter

        Dim oCtr As Control = sender
        ' The offset is worked out once here and passed to whichever hint call the control type
        ' selects.
        Dim iDmrIdx As Integer = DmrConfigModule.ComputeLeftOffset(oCtr)

        If TypeOf oCtr Is CheckBox Then
            ' The index comes from the name, not the Tag: "chkDmrConfig_0003" gives "0003", which
            ' Val turns into 3.
            Call DmrConfigModule.ShowCheckHint(CInt(Val(oCtr.Name.Substring(oCtr.Name.Length - 4))), iDmrIdx)

        ElseIf TypeOf oCtr Is ComboBox OrElse TypeOf oCtr Is NumericUpDown Then
            Call DmrConfigModule.ShowOptionHint(CInt(Val(oCtr.Name.Substring(oCtr.Name.Length - 4))), iDmrIdx)

        ElseIf TypeOf oCtr Is Label Then
            ' Labels share the option hint, so a label and the option control with the same
            ' four-digit suffix show the same text.
            Call DmrConfigModule.ShowOptionHint(CInt(Val(oCtr.Name.Substring(oCtr.Name.Length - 4))), iDmrIdx)

            Exit Sub
        End If
    End Sub
    Private Sub DmrConfigCtl_MouseLeave(sender As System.Object, e As System.EventArgs) Handles _
         chkDmrConfig_0000.MouseLeave, chkDmrConfig_0001.MouseLeave, chkDmrConfig_0002.MouseLeave, chkDmrConfig_0003.MouseLeave, _
         chkDmrConfig_0004.MouseLeave, cboDmrConfig_0001.MouseLeave, cboDmrConfig_0002.MouseLeave, cboDmrConfig_0003.MouseLeave, _
         cboDmrConfig_0005.MouseLeave, nudDmrConfig_0000.MouseLeave, nudDmrConfig_0004.MouseLeave, lblDmrConfig_0000.MouseLeave, _
         lblDmrConfig_0001.MouseLeave, lblDmrConfig_0002.MouseLeave, lblDmrConfig_0003.MouseLeave, lblDmrConfig_0004.MouseLeave, _
         lblDmrConfig_0005.MouseLeave

        ' An empty text with index -1 is what every control's MouseLeave sends to clear the hint.
        Call DmrConfigModule.ShowHint("", -1)
    End Sub
#End Region

End Class
