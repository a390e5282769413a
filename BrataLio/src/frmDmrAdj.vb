''' <summary>
''' Hosts a tab control of DMR adjustment pages and passes every button and option event to
''' DmrAdjustModule, which does the actual work. On load it flattens the tab strip, measures the
''' padding the tab control adds around its pages, stores it in DmrAdjustModule and then has the
''' module lay out and activate. Resizes relayout only after Load has set the ready flag. Activation
''' refreshes status, and closing is cancelled while ShutdownGuard.CanClose is False.
''' </summary>
Public Class frmDmrAdj
    ''' <summary>
    ''' Page index selected only when the form is opened in the designer.
    ''' </summary>
    Private Const DMRADJ_DESIGN_PAGE As Integer = 5

    ''' <summary>
    ''' Resize can fire before Load, for example during InitializeComponent, so LayoutMainTab is
    ''' skipped until Load sets this flag.
    ''' </summary>
    Private mbDmrAdj_FormReady As Boolean = False

    Public Sub New()
        ' 此调用是设计器所需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then
            Call DmrAdj_DesignPageShow(DMRADJ_DESIGN_PAGE)
        End If
    End Sub

    Private Sub DmrAdj_DesignPageShow(iPage As Integer)
        ' The bounds check makes an out-of-range index do nothing: with five tabs, index 5 is
        ' ignored instead of throwing.
        If iPage >= 0 AndAlso iPage <= tabDmrAdj.TabCount - 1 Then
            tabDmrAdj.SelectedIndex = iPage
        End If
    End Sub

    Private Sub DmrAdj_TabStripHide()
        ' Flat buttons, a one-pixel item height and fixed sizing shrink the header strip so the
        ' pages look like plain panels.
        tabDmrAdj.Appearance = TabAppearance.FlatButtons
        tabDmrAdj.ItemSize = New Size(0, 1)
        tabDmrAdj.Multiline = True
        tabDmrAdj.SizeMode = TabSizeMode.Fixed

        ' Padding is the outer size minus the page area: Width 400 with DisplayRectangle.Width 392
        ' gives 8.
        DmrAdjustModule.WidthPadding = tabDmrAdj.Width - tabDmrAdj.DisplayRectangle.Width
        DmrAdjustModule.HeightPadding = tabDmrAdj.Height - tabDmrAdj.DisplayRectangle.Height
        ' If the measurement comes out zero or negative, fixed values of 8 and 9 are used instead.
        If DmrAdjustModule.WidthPadding <= 0 Then DmrAdjustModule.WidthPadding = 8
        If DmrAdjustModule.HeightPadding <= 0 Then DmrAdjustModule.HeightPadding = 9
        DmrAdjustModule.LayoutMainTab()
    End Sub

    Private Sub frmDmrAdj_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L0, which still calls ProgramOptMask_Dec so it stays paired with
        ' ProgramOptMask_Inc.
        On Error GoTo L0
        mbDmrAdj_FormReady = True
        Call DmrAdj_TabStripHide()
        ProgramOptMask_Inc()

        Dim newicon As System.Drawing.Icon
        ' A missing or unreadable Icon.ico raises an error here, which is handled at L0.
        newicon = New System.Drawing.Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = newicon
        DmrAdjustModule.Activate()

        ProgramOptMask_Dec()
        Exit Sub
L0:
        ProgramOptMask_Dec()
        ErrorLogger.LogError("frmDmrAdj->frmDmrAdj_Load  260928_0340  261001_090715")
    End Sub

    Private Sub frmDmrAdj_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        If mbDmrAdj_FormReady Then
            DmrAdjustModule.LayoutMainTab()
        End If
    End Sub

    Private Sub frmDmrAdj_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        DmrAdjustModule.RefreshStatus()
    End Sub

    Private Sub frmDmrAdj_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not ShutdownGuard.CanClose Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ' 升级文件浏览
    Private Sub btnDmrAdj_0500_Click(sender As System.Object, e As System.EventArgs) Handles BrowseButton.Click
        DmrAdjustModule.BrowseBinFile()
    End Sub

    ' 读基带版本(握手,不开升级)
    Private Sub btnDmrAdj_0501_Click(sender As System.Object, e As System.EventArgs) Handles ReadBasebandVersionButton.Click
        DmrAdjustModule.SendVersionQuery()
    End Sub

    ' 进入基带直连(手动)
    Private Sub btnDmrAdj_0510_Click(sender As System.Object, e As System.EventArgs) Handles EnterDirectButton.Click
        DmrAdjustModule.EnterBootMode()
    End Sub

    ' 开始升级
    Private Sub btnDmrAdj_0511_Click(sender As System.Object, e As System.EventArgs) Handles StartUpgradeButton.Click
        DmrAdjustModule.StartDownload()
    End Sub

    ' 停止
    Private Sub btnDmrAdj_0512_Click(sender As System.Object, e As System.EventArgs) Handles StopUpgradeButton.Click
        DmrAdjustModule.AbortDownload()
    End Sub

    ' 退出直连
    Private Sub btnDmrAdj_0514_Click(sender As System.Object, e As System.EventArgs) Handles ExitDirectButton.Click
        DmrAdjustModule.ExitBootMode()
    End Sub

    ' 升级记录 清空
    Private Sub btnDmrAdj_0520_Click(sender As System.Object, e As System.EventArgs) Handles ClearLogButton.Click
        DmrAdjustModule.ClearDownloadLog()
    End Sub

    ' 选项（模式 / 波特率 / 烧录成功提示）变化 → 记录
    Private Sub optDmrAdj_050x_CheckedChanged(sender As System.Object, e As System.EventArgs) _
        Handles DirectModeRadio.CheckedChanged, PassThroughModeRadio.CheckedChanged _
            , Baud115200Radio.CheckedChanged, Baud1000000Radio.CheckedChanged _
            , BurnSuccessCheck.CheckedChanged
        ' Passing sender lets the module tell which control changed. Switching radios raises this
        ' once for the unchecked button and once for the checked one.
        DmrAdjustModule.LogControlChanged(sender)
    End Sub

    ' 事件监视页：开启/停止上报
    Private Sub btnDmrAdj_RptEn_Click(sender As System.Object, e As System.EventArgs) Handles btnDmrAdj_RptEn.Click
        If DmrAdjustModule.SendRptEnableCommand() Then
            ' The caption changes only when the command reports success, and it names the action
            ' the next click will perform.
            btnDmrAdj_RptEn.Text = If(DmrAdjustModule.ReportEnabled, "停止上报", "开启上报")
        End If
    End Sub
End Class
