' Holds the SMS module-level state, item buffers and frame constants, plus the lifecycle and
' status entry points that other code calls. Each lifecycle function (initialize, reset, row
' check, prepare secondary, start, stop) calls MultiMain.IncrementOptMask and then
' MultiMain.DecrementOptMask, and returns True. ApplyFskSmsTexts fills the frmFskSms captions from
' StringTable.Texts. The status queries return fixed values without reading any of the state
' fields.
Option Strict Off
Option Explicit On

Imports NationalInstruments.NI4882

Module SmsProtocol
    Public SmsRxState As Integer
    Public SmsTxState As Integer
    Public SmsErrorCount As Integer
    Public SmsReady As Boolean

    ''' <summary>
    ''' Sizes the three per-item arrays below: with zero-based bounds, SMS_RXITEM_CNT - 1 = 249
    ''' gives 250 slots each, indexes 0 to 249.
    ''' </summary>
    Public Const SMS_RXITEM_CNT As Integer = 250
    ''' <summary>
    ''' An upper bound of 15 gives 16 code slots, indexes 0 to 15, independent of the 250-slot item
    ''' arrays.
    ''' </summary>
    Public RxItemCodes(15) As Integer
    Public TxItemCodes(15) As Integer
    Public RxItemValues(SMS_RXITEM_CNT - 1) As Integer
    Public TxItemTexts(SMS_RXITEM_CNT - 1) As String
    Public RxItemTexts(SMS_RXITEM_CNT - 1) As String

    Public Const SMS_TXSTART_FLAG0 As Integer = 240
    Public Const SMS_TXSTART_FLAG1 As Integer = 241
    Public Const SMS_TXSTART_FORMAT As Integer = 0
    Public Const SMS_UNICODE_SAPCE As Integer = 16384
    Public Const SMS_TXCHAR_VOLUME As Integer = 1024
    ''' <summary>
    ''' Derived from the transmit volume, 1024 - 128 = 896, so changing SMS_TXCHAR_VOLUME moves this
    ''' limit with it.
    ''' </summary>
    Public Const SMS_TXITEM_MAX As Integer = SMS_TXCHAR_VOLUME - 128

    Public Const SMS_RXSTART_FLAG0 As Integer = 240
    Public Const SMS_RXSTART_FLAG1 As Integer = 241
    Public Const SMS_RXCHAR_MAX As Integer = 992
    Public Const SMS_RXCHAR_VOLUME As Integer = 2048
    Public Const SMS_RXADDCHK_BASE As Integer = 2725

    '-----------------------------------------------------------------------------------
    Public Function InitializeModules() As Boolean
        ' The increment always runs before the decrement, and True is returned whatever either
        ' call does.
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        InitializeModules = True
    End Function
    Public Function ApplyFskSmsTexts() As Boolean
        ' Each caption is set on the default frmFskSms instance; btnFskSms_1 and btnFskSms_3 both
        ' take text 1344.
        With My.Forms.frmFskSms
            .Text = StringTable.Texts(774)
            .grbFskSms_1.Text = StringTable.Texts(1340)
            .grbFskSms_2.Text = StringTable.Texts(1348)
            .btnFskSms_0.Text = StringTable.Texts(1343)
            .btnFskSms_1.Text = StringTable.Texts(1344)
            .btnFskSms_2.Text = StringTable.Texts(1345)
            .btnFskSms_3.Text = StringTable.Texts(1344)
        End With
        ApplyFskSmsTexts = True
    End Function
    Public Function ResetModules() As Boolean
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        ResetModules = True
    End Function
    Public Function CheckRowState(iRow As Integer) As Boolean
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        CheckRowState = True
    End Function
    Public Function PrepareSecondary() As Boolean
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        PrepareSecondary = True
    End Function
    Public Function StartModules() As Boolean
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        StartModules = True
    End Function
    Public Function StopModules() As Boolean
        Call MultiMain.IncrementOptMask()
        Call MultiMain.DecrementOptMask()
        StopModules = True
    End Function
    ''' <summary>
    ''' Enabled, ready and connected always report True, while busy, pending items, faulted and
    ''' errors always report False.
    ''' </summary>
    Public Function IsEnabled() As Boolean
        IsEnabled = True
    End Function
    Public Function IsBusy() As Boolean

        IsBusy = False
    End Function
    Public Function HasPendingItems() As Boolean

        HasPendingItems = False
    End Function
    Public Function IsReady() As Boolean

        IsReady = True
    End Function
    Public Function IsConnected() As Boolean

        IsConnected = True
    End Function
    Public Function IsFaulted() As Boolean

        IsFaulted = False
    End Function
    Public Function HasErrors() As Boolean

        HasErrors = False
    End Function
    '-----------------------------------------------------------------------------------
End Module
