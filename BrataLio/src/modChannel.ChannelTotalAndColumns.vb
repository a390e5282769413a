' Sets up channel-table data for the channel form. It fills two frequency combo boxes from the
' first entries of the minimum and maximum frequency arrays. It works out the total channel count
' from the MCU type and channel-group setting, and keeps the channel edit index within that total.
' It also maps each configured grid column name to its column index in shared globals. Run
' GetChInfoColArr before any code that reads those column-index globals.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modChannel

#Region "定义内部变量"
#Region "定义内部变量"

    '定义读取信道表数据

    '关于信道表的通道数量变量

    Public Const CHANNEL_TOTAL_CNT As Integer = 507 '手台通道数目
    ''' <summary>
    ''' Frequency limits are stored as whole numbers and divided by 100000 for display. Only element
    ''' 0 is read in this file.
    ''' </summary>
    Public mlngFreMin(2) As Long
    Public mlngFreMax(2) As Long
#End Region

    ''' <summary>
    ''' Clears both combo boxes and refills each with two entries, minimum then maximum. Index 0 is
    ''' selected, so both boxes start on the minimum. The function always returns True.
    ''' </summary>
    Public Function ChannelRxTxFreComboInit() As Boolean
        With frmChannel

            .cboChannel_2.Items.Clear()
            ' For example, 43512500 / 100000 formats as "435.12500", and 1450000 formats as
            ' "014.50000".
            .cboChannel_2.Items.Add(Format(mlngFreMin(0) / 100000, "000.00000"))
            .cboChannel_2.Items.Add(Format(mlngFreMax(0) / 100000, "000.00000"))
            .cboChannel_2.SelectedIndex = 0

            .cboChannel_3.Items.Clear()
            .cboChannel_3.Items.Add(Format(mlngFreMin(0) / 100000, "000.00000"))
            .cboChannel_3.Items.Add(Format(mlngFreMax(0) / 100000, "000.00000"))
            .cboChannel_3.SelectedIndex = 0

        End With
        Return True
    End Function

    '==============================================================================
    '函数名称：ChannelGetTotalCh()
    '功    能：获取信道总数，针对CG003分频道
    '输入参数：无
    '输出参数：无
    '==============================================================================
    Public Function ChannelGetTotalCh() As Boolean
        ' Only "LYCG003" takes its count from giExtChTotal. With giExtChTotal = 100, group setting
        ' "2" gives 200, and any other group setting gives 100. Every other MCU type uses the
        ' fixed 507.
        If gstrMcuSort = "LYCG003" Then
            If gstrChGrpNum = "2" Then
                giChNumTotal = giExtChTotal * 2
            Else
                giChNumTotal = giExtChTotal
            End If
        Else
            giChNumTotal = CHANNEL_TOTAL_CNT
        End If
        ' Clamps the edit index to the last valid channel. For example, with a total of 200 an
        ' index of 250 becomes 199. If the total is 0, the index becomes -1.
        If giChEditArr > giChNumTotal - 1 Then '防止越界
            giChEditArr = giChNumTotal - 1
        End If

        Return True
    End Function
#End Region

#Region "返回信道列在表格记录数组中的列号"
    ''' <summary>
    ''' Scans the configured column names in order and stores each recognised name's position in its
    ''' matching global. Unrecognised names are ignored. A name that is absent leaves its global
    ''' unchanged. If a name appears twice, the later position is the one kept.
    ''' </summary>
    Public Function GetChInfoColArr() As Boolean
        Dim iCfgIndex As Integer
        For iCfgIndex = 0 To modMain.gstrGridChInfoCfg.Count - 1
            Select Case (modMain.gstrGridChInfoCfg(iCfgIndex))
                Case "RxFreq"
                    giRxFreqColArr = iCfgIndex
                Case "TxFreq"
                    giTxFreqColArr = iCfgIndex
                Case "CtdcsDec"
                    giCtdcsDecColArr = iCfgIndex
                Case "CtdcsEnc"
                    giCtdcsEncColArr = iCfgIndex
                Case "RandomFre"
                    giRandomFreColArr = iCfgIndex
                Case "DigCall"
                    giDigCallColArr = iCfgIndex
                Case "Power"
                    giPowerColArr = iCfgIndex
                Case "Wn"
                    giWnColArr = iCfgIndex
                Case "Scan"
                    giScanColArr = iCfgIndex
                Case "Bcl"
                    giBclColArr = iCfgIndex
                Case "Vox"
                    giVoxColArr = iCfgIndex
                Case "CtdcsCrack"
                    giCtdcsCrackColArr = iCfgIndex
                Case "JmpPwd"
                    giJmpPwdColArr = iCfgIndex
                Case "Scr"
                    giScrColArr = iCfgIndex
                Case "Comp"
                    giCompColArr = iCfgIndex
                Case "PttId"
                    giPttIdColArr = iCfgIndex
                Case "Opt" '扫描合并
                    giOptColArr = iCfgIndex
                ' Here the "ScrGrp" column name sets giDialColArr.
                Case "ScrGrp" '拨号组合1
                    giDialColArr = iCfgIndex
                Case "2TDec"
                    gi2TDecColArr = iCfgIndex
                Case "2TEnc"
                    gi2TEncColArr = iCfgIndex
                Case "SpUnmute"
                    giSpUnmuteColArr = iCfgIndex
                Case "OnlyRx"
                    giOnlyRxColArr = iCfgIndex
                Case "OffsetFre"
                    giOffsetFreColArr = iCfgIndex
                Case "Sft"
                    giSftColArr = iCfgIndex
                Case "Rev"
                    giRevColArr = iCfgIndex
                Case "CtDegree"
                    giCtDegreeColArr = iCfgIndex
                Case "ChName"
                    giChNameColArr = iCfgIndex
                Case "ScrFre"
                    giScrFreColArr = iCfgIndex
                Case "CtdcsCode"
                    giCtdcsCodeColArr = iCfgIndex
                Case "SpeCode"
                    giSpeCodeColArr = iCfgIndex
                Case "SpMute"
                    giSpMuteColArr = iCfgIndex
                Case "SignalSel"
                    giSignalSelColArr = iCfgIndex
                Case "SignalDec"
                    giSignalDecColArr = iCfgIndex
                Case "SignalEnc"
                    giSignalEncColArr = iCfgIndex
            End Select
        Next iCfgIndex

        Return True
    End Function

    ''' <summary>
    ''' Passes channel base-address setup on to AddrInitOp and always returns True.
    ''' </summary>
    Public Function ModelSetAddr(ByVal iModel As Integer) As Boolean
        '初始化信道基地址
        AddrInitOp()

        Return True
    End Function
#End Region

End Module
