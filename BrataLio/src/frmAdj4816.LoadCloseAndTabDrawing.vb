' Sets up the 4816 adjustment form when it loads, keeps it from closing while a serial port is
' open, and owner-draws the headers of several tab controls. The load work runs between
' ProgramOptMask_Inc and ProgramOptMask_Dec. It initializes the form, fetches the radio model and
' configuration, restores the saved chip selection, then reads the SpiDatOp setting to choose
' which memory and write buttons show. The three DrawItem handlers follow one pattern: unselected
' tabs are drawn in black, and the selected tab is drawn bold and colored, with each handler
' disposing the brush and any font it created.
Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form


    Private Sub frmAdj4816_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgramOptMask_Inc()

        InitAdj4816Face()

        FetchRadioModel()

        Adj4816FetchConfig()

        Dim strTemp As String

        ' The saved index is applied only when the value is not "Error", is numeric and is below
        ' the item count. For example, "3" with five chips selects index 3, while "7" leaves the
        ' current selection unchanged.
        strTemp = ReadIni("Soft_Cfg", "AnChipDefSelIndex") '判断存取的值是否为数字
        If strTemp <> "Error" And IsNumeric(strTemp) Then
            If CInt(strTemp) < cboAdj4816_AnChip.Items.Count Then
                cboAdj4816_AnChip.SelectedIndex = strTemp
            End If
        End If


        Dim strPcCommFile As String
        Dim strTemp1 As String
        strPcCommFile = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
        strTemp1 = FetchItemCfg("Config", "SpiDatOp", "", strPcCommFile)
        ' The raw setting is stored in the global gstrSpiDatOpCtl so code elsewhere can branch on
        ' the same mode.
        gstrSpiDatOpCtl = strTemp1
        ' With mode "1", writing to the FPGA stays available, while the Flash button is hidden and
        ' the bulk-write buttons are disabled.
        If strTemp1 = "1" Then '直接存储至控制板
            gbMemory_0.Visible = True
            btnAdj4816_20.Visible = False   '写入至Flash
            btnAdj4816_21.Enabled = True  '写入至FPGA
            btnAdj4816_6.Enabled = False
            btnAdj4816_5.Enabled = False '写入所有寄存器
            btnAdj4816_14.Enabled = False '写入前256字

        ElseIf strTemp1 = "2" Then '默认值表中抓取数据，更新至画面上
            gbMemory_0.Visible = True
            btnAdj4816_6.Visible = True
            btnAdj4816_20.Visible = True
            btnAdj4816_21.Enabled = True  '写入至FPGA
            btnAdj4816_6.Enabled = True '写入至所有寄存器 （可以根据默认值也可以根据画面的值）
            btnAdj4816_5.Enabled = True '写入所有寄存器
            btnAdj4816_14.Enabled = True '写入前256字

        Else
            gbMemory_0.Visible = False '保存为文件
            btnAdj4816_6.Visible = False '封掉芯片速度的选择功能
            btnAdj4816_20.Visible = False
            btnAdj4816_21.Visible = False

        End If
        ' Pairs with the ProgramOptMask_Inc call at the start of Load.
        ProgramOptMask_Dec()
    End Sub

    Private Sub frmAdj4816_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while comCommun on frmPcCom is open, so the port must be closed
        ' before the form can close.
        If frmPcCom.comCommun.IsOpen = True Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub frmAdj4816_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    'tab control 3
    Private Sub tcAdj4816_3_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tcAdj4816_3.DrawItem

        Dim g As Graphics = e.Graphics

        Dim tc As TabControl = DirectCast(sender, TabControl)
        Dim f As Font = tc.Font
        Dim drawBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim rectF As RectangleF = tc.GetTabRect(e.Index)

        If tc.SelectedIndex = e.Index Then
            f = New Font(f, FontStyle.Bold)
            ' Only on this tab control does the first tab use fuchsia when selected; any other
            ' selected tab uses medium blue.
            If tc.SelectedIndex = 0 Then
                drawBrush.Color = Color.Fuchsia
            Else
                drawBrush.Color = Color.MediumBlue
            End If
        End If


        g.DrawString(tc.TabPages(e.Index).Text, f, drawBrush, rectF)
        drawBrush.Dispose()
        ' Only the bold font made for the selected tab is disposed, because tc.Font belongs to the
        ' control.
        If f IsNot tc.Font Then f.Dispose()

    End Sub

    Private Sub tcAdj4816_4_5_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tcAdj4816_4.DrawItem, tcAdj4816_5.DrawItem

        Dim g As Graphics = e.Graphics

        Dim tc As TabControl = DirectCast(sender, TabControl)
        Dim f As Font = tc.Font
        Dim drawBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim rectF As RectangleF = tc.GetTabRect(e.Index)

        If tc.SelectedIndex = e.Index Then
            f = New Font(f, FontStyle.Bold)
            ' Tab controls 4 and 5 always use fuchsia for the selected tab.
            drawBrush.Color = Color.Fuchsia
        End If


        g.DrawString(tc.TabPages(e.Index).Text, f, drawBrush, rectF)
        drawBrush.Dispose()
        If f IsNot tc.Font Then f.Dispose()

    End Sub

    Private Sub tcAdj4816_0_1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tcAdj4816_0.DrawItem, tcAdj4816_1.DrawItem

        Dim g As Graphics = e.Graphics

        Dim tc As TabControl = DirectCast(sender, TabControl)
        Dim f As Font = tc.Font
        Dim drawBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim rectF As RectangleF = tc.GetTabRect(e.Index)

        If tc.SelectedIndex = e.Index Then
            f = New Font(f, FontStyle.Bold)
            ' Tab controls 0 and 1 always use medium blue for the selected tab.
            drawBrush.Color = Color.MediumBlue
        End If


        g.DrawString(tc.TabPages(e.Index).Text, f, drawBrush, rectF)
        drawBrush.Dispose()
        If f IsNot tc.Font Then f.Dispose()

    End Sub

End Class
