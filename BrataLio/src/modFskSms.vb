''' <summary>
''' Holds the shared state of an SMS screen: grid cursor and edit globals, size constants, per-item
''' address and count arrays, and the inbox sender-name and sender-ID tables. SetMailNameCode
''' empties both inbox tables, and FskSmsShowFace labels the frmFskSms form from the mstrSoftFace
''' text table. Several routines only call ProgramOptMask_Inc then ProgramOptMask_Dec and return
''' True, while the rest return a fixed True or False.
''' </summary>
Module modFskSms

    'Sms Gui Display Decide
    Public giSmsTxColArr As Integer
    Public giSmsTxRowArr As Integer
    Public giSmsTxRowBkColor As Integer
    Public gbSmsTxCellModify As Boolean

    Public Const SMS_RXITEM_CNT = 250
    Public Const SMS_TXSTART_FLAG0 = 240
    Public Const SMS_TXSTART_FLAG1 = 241
    Public Const SMS_TXSTART_FORMAT = 0
    Public Const SMS_UNICODE_SAPCE = &H4000
    Public Const SMS_TXCHAR_VOLUME = 1024
    Public Const SMS_TXITEM_MAX = 896
    Public Const SMS_RXSTART_FLAG0 = 240
    Public Const SMS_RXSTART_FLAG1 = 241
    Public Const SMS_RXCHAR_MAX = 992
    Public Const SMS_RXCHAR_VOLUME = 2048
    Public Const SMS_RXADDCHK_BASE = 2725
    ''' <summary>
    ''' Integer division gives 896 \ 56 = 16, so this array and the next run from index 0 to 15,
    ''' which is 16 send-item slots.
    ''' </summary>
    Public giSmsTxItemFirAddr(0 To (SMS_TXITEM_MAX \ 56 - 1)) As Integer
    Public giSmsTxItemCharCnt(0 To (SMS_TXITEM_MAX \ 56 - 1)) As Integer
    ''' <summary>
    ''' These three inbox tables are sized by SMS_RXITEM_CNT, giving 250 slots indexed 0 to 249, and
    ''' they share one index per message.
    ''' </summary>
    Public giSmsRxItemFirAddr(0 To SMS_RXITEM_CNT - 1) As Integer
    Public gstrSmsRxItemTxId(0 To SMS_RXITEM_CNT - 1) As String
    Public gstrSmsRxName(0 To SMS_RXITEM_CNT - 1) As String

    ''' <summary>
    ''' InitSoftSet step Err:140: sets up the inbox name and code tables (sender name and sender ID
    ''' of each of the SMS_RXITEM_CNT received messages) empty.
    ''' </summary>
    Public Function SetMailNameCode() As Boolean
        Dim i As Integer
        For i = 0 To SMS_RXITEM_CNT - 1
            gstrSmsRxName(i) = ""
            gstrSmsRxItemTxId(i) = ""
        Next
        ' Reports success unconditionally, because no input can make the clearing fail.
        Return True
    End Function

    Public Function FskSmsInitOp() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsShowFace() As Boolean
        ' Captions are read from mstrSoftFace by fixed index, so editing that text table changes
        ' these labels; buttons 1 and 3 both read index 1344 and show the same text.
        frmFskSms.Text = mstrSoftFace(774)
        frmFskSms.grbFskSms_1.Text = mstrSoftFace(1340)
        frmFskSms.grbFskSms_2.Text = mstrSoftFace(1348)

        frmFskSms.btnFskSms_0.Text = mstrSoftFace(1343)
        frmFskSms.btnFskSms_1.Text = mstrSoftFace(1344)
        frmFskSms.btnFskSms_2.Text = mstrSoftFace(1345)
        frmFskSms.btnFskSms_3.Text = mstrSoftFace(1344)
        Return True
    End Function

    Public Function FskSmsFetchConfig() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsSmsTxCharToBuf(ByVal iRow As Integer) As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsInitGrid() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsUpdateSmsTx() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsDatToGridShow() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function FskSmsGetSmsTxItem() As Boolean
        Return True
    End Function

    Public Function FskSmsGetSmsRxItem() As Boolean
        Return False
    End Function

    Public Function FskSmsSmsTxCharToDat() As Boolean
        Return False
    End Function

    Public Function FskSmsAddDelInsBtnDisEn() As Boolean
        Return True
    End Function

    Public Function FskSmsAddOp() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns a constant False without touching any state, so callers always see this operation as
    ''' not done.
    ''' </summary>
    Public Function FskSmsDelOp() As Boolean
        Return False
    End Function

    Public Function FskSmsInsertOp() As Boolean
        Return False
    End Function

End Module
