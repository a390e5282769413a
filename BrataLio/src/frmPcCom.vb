' Form for reading and writing device memory areas (InRam, ExtRam, Flash, Buffer) over the
' communication protocol and showing them in grids, with optional timers that redraw each grid.
' Every handler reads the sender's Tag to pick its action. While the global gbPcComMask flag is
' set, all handlers do nothing.
Imports System.Math

Public Class frmPcCom

    ''' <summary>
    ''' Setup runs in this fixed order: form face, option list, then grid initialisation.
    ''' </summary>
    Private Sub frmPcCom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitPcComFace()
        SetPcComOptList()
        PcComInitGrid()
    End Sub

    Private Sub frmPcCom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub cboPcCom_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not gbPcComMask Then
            Select Case CInt(DirectCast(sender, System.Windows.Forms.ComboBox).Tag)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A read button runs the protocol sequence stored at its own Tag index in gstrComProt, then
    ''' redraws the matching grid. Buttons 11 and 13 use their own write routines instead of a table
    ''' sequence. Button 17 runs its sequence without redrawing any grid.
    ''' </summary>
    Private Sub btnPcCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPcCom_10.Click, btnPcCom_11.Click, btnPcCom_12.Click, btnPcCom_13.Click, btnPcCom_14.Click, btnPcCom_15.Click, btnPcCom_16.Click, btnPcCom_17.Click
        If Not gbPcComMask Then
            Select Case CInt(DirectCast(sender, System.Windows.Forms.Button).Tag)
                Case 10 ' 读取_10
                    ' Example: Tag 10 runs gstrComProt(10), then PcComGridShowInRam shows the
                    ' result.
                    ComProcSeq(gstrComProt(10))
                    PcComGridShowInRam()
                Case 11 ' 写入_11
                    ComWrInRam()
                Case 12 ' 读取_12
                    ComProcSeq(gstrComProt(12))
                    PcComGridShowExtRam()
                Case 13 ' 写入_13
                    ComWrExtRam()
                Case 14 ' 读取_14
                    ComProcSeq(gstrComProt(14))
                    PcComGridShowFlash()
                Case 15 ' 写入_15
                Case 16 ' 读取_16
                    ComProcSeq(gstrComProt(16))
                    PcComGridShowBuffer()
                Case 17 ' 写入_17
                    ComProcSeq(gstrComProt(17))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Tags 0 to 3 map to the InRam, ExtRam, Flash and Buffer grids. A tick only redraws a grid and
    ''' sends no protocol sequence.
    ''' </summary>
    Private Sub tmrPcCom_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPcCom_1.Tick, tmrPcCom_0.Tick, tmrPcCom_2.Tick, tmrPcCom_3.Tick
        If Not gbPcComMask Then '在初始化 显示 过程 不执行定时器功能
            Select Case CInt(DirectCast(sender, System.Windows.Forms.Timer).Tag)
                Case 0
                    PcComGridShowInRam()
                Case 1
                    PcComGridShowExtRam()
                Case 2
                    PcComGridShowFlash()
                Case 3
                    PcComGridShowBuffer()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Checkboxes tagged 10 to 13 switch timers 0 to 3 on or off. Checkbox 0 has no effect here.
    ''' </summary>
    Private Sub chkPcCom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPcCom_0.CheckedChanged, chkPcCom_12.CheckedChanged, chkPcCom_11.CheckedChanged, chkPcCom_10.CheckedChanged, chkPcCom_13.CheckedChanged
        If Not gbPcComMask Then
            Select Case CInt(DirectCast(sender, System.Windows.Forms.CheckBox).Tag)
                Case 0
                Case 10
                    tmrPcCom_0.Enabled = chkPcCom_10.Checked
                Case 11
                    tmrPcCom_1.Enabled = chkPcCom_11.Checked
                Case 12
                    tmrPcCom_2.Enabled = chkPcCom_12.Checked
                Case 13
                    tmrPcCom_3.Enabled = chkPcCom_13.Checked
            End Select
        End If
    End Sub

End Class
