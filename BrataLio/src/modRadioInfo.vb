' Shows and edits the radio-information form using the in-memory flash image gbytMcuFlash, and
' stores per-channel scrambling, CTDCS and special-code fields in that image. RadioInfoInitOp
' calls RadioInfoShowFace first, which sets captions, layout and gbFreSingleBand. It then calls
' RadioInfoFetchConfig, which decodes frequency ranges, the write time and text blocks into the
' controls; this order matters because the range decoder reads gbFreSingleBand. All text blocks
' share one byte format: printable ASCII takes one byte, and a wide character takes a shifted high
' byte plus a low byte. DatToShowInfo and BufDatToShowInfo decode that format and ShowInfoToDat
' encodes it. Channel fields sit in a 16-byte record at giADDR_FIR_SCR_CTDCS_SPE and a 32-byte
' record at giCHINFO_ADDR_START, both indexed by channel, while AutoGenOp runs a batch write,
' read-back and save cycle over configuration folders chosen through JudegPathModelIdStatus.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets
Imports System.IO
Imports System.Text.Encoding
Imports System.Text

''' <summary>
''' Has no state of its own apart from the constants below; every routine works on global arrays
''' such as gbytMcuFlash and on the controls of frmRadioInfo and frmChannel.
''' </summary>
Module modRadioInfo

    ''' <summary>
    ''' Four XOR values, equal to the literals the CTDCS encode and decode routines use: &amp;HA6
    ''' for the first code byte, then &amp;H1C, &amp;HC4 and &amp;H5D for bytes two to four.
    ''' </summary>
    Public Const CTDCS_XOR_DAT_1 As Integer = &HA6
    Public Const CTDCS_XOR_DAT_2 As Integer = &H1C
    Public Const CTDCS_XOR_DAT_3 As Integer = &HC4
    Public Const CTDCS_XOR_DAT_4 As Integer = &H5D

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function RadioInfoInitOp() As Boolean
        ' Entry point for the form: captions and layout come first, then values. A runtime error
        ' in either step jumps to errHandle, which still calls ProgramOptMask_Dec so the counter
        ' raised at the start is lowered once, reports through ShowErr and returns False.
        On Error GoTo errHandle

        ProgramOptMask_Inc()

        ' RadioInfoShowFace has to run before RadioInfoFetchConfig because it sets
        ' gbFreSingleBand, which RadioInfoShowFreRange reads to decide whether the second band is
        ' overwritten.
        RadioInfoShowFace()
        RadioInfoFetchConfig()

        ProgramOptMask_Dec()
        RadioInfoInitOp = True
        Exit Function

errHandle:
        ProgramOptMask_Dec()
        ShowErr("modRadioInfo->RadioInfoInitOp")
        RadioInfoInitOp = False
    End Function
    ''' <summary>
    ''' Loads values from gbytMcuFlash into the form, then sets which option checkboxes and picture
    ''' controls are visible for the current model and ID. It has no error handler of its own; an
    ''' error rises to the caller, and RadioInfoInitOp catches it.
    ''' </summary>
    Public Function RadioInfoFetchConfig() As Boolean
        ProgramOptMask_Inc()

        frmRadioInfo.txtRadioInfo_0.Text = mstrSoftFace(1607)
        frmRadioInfo.txtRadioInfo_1.Text = mstrSoftFace(1607)

        ' Each helper raises and lowers the option mask itself, so the nesting inside this
        ' function stays balanced. The index arguments pick fixed setmode offsets: 1 and 2 select
        ' the embedded texts, 1 to 4 the power-on texts.
        RadioInfoShowFreRange()
        RadioInfoShowWrTime()
        RadioInfoShowEmbedInfo(1)
        RadioInfoShowEmbedInfo(2)

        PwrOnInfo_CodeToShow(1)
        PwrOnInfo_CodeToShow(2)
        PwrOnInfo_CodeToShow(3)
        PwrOnInfo_CodeToShow(4)
        ' Hides and unchecks chkRadioInfo_2 for listed models whose low ID byte has high nibble 1.
        ' Example: model 103 with ID &H15 gives &H15 And &HF0 = &H10, so the box is hidden. Model
        ' 102 additionally excludes IDs &H16 and &H89, and models 192 and 193 need the exact ID
        ' &H11 instead of the nibble test.
        If (((gi_RADIO_MODEL = 101) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg <> &H16) And (gbytRadioIdLow_Cfg <> &H89) And ((gbytRadioIdLow_Cfg And &HF0) = &H10)) _
            Or ((gi_RADIO_MODEL = 103) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 104) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 107) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 105) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 106) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 107) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 108) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 109) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 110) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 111) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 116) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 113) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 192) And gbytRadioIdLow_Cfg = &H11) _
            Or ((gi_RADIO_MODEL = 193) And gbytRadioIdLow_Cfg = &H11) _
            Or ((gi_RADIO_MODEL = 118) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            ) Then
            frmRadioInfo.chkRadioInfo_2.Checked = False
            frmRadioInfo.chkRadioInfo_2.Visible = False
        Else
            frmRadioInfo.chkRadioInfo_2.Visible = True
            ' Model 196 with the low six ID bits equal to &H13 or &H1C keeps the box visible but
            ' unchecks it when gintSystem_Lang is 3.
            If (((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H13) _
                Or ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H1C)) And gintSystem_Lang = 3 Then
                frmRadioInfo.chkRadioInfo_2.Checked = False
            End If
        End If

        ' These global switches are applied after the model test, so they hide the boxes even for
        ' models the test left visible.
        If gbNoShowSetFactoryDefault Then frmRadioInfo.chkRadioInfo_2.Visible = False
        If gbNoShowWriteAudioSource Then frmRadioInfo.chkRadioInfo_9.Visible = False

        ' Visibility of chkRadioInfo_3 follows gbWriteModelIcon alone; the model 176 test inside
        ' the branch changes nothing.
        If gbWriteModelIcon Then
            frmRadioInfo.chkRadioInfo_3.Visible = True
            If ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
                'Modify for Gmrs GUI 20091029
            End If
        Else
            frmRadioInfo.chkRadioInfo_3.Visible = False
        End If

        ' gstrWrExtPicSort decides the picture-write controls: "BMP" shows all four, "JPG" shows
        ' all but chkRadioInfo_8, and any other value hides them. The caption of lblRadioInfo_19
        ' is set in RadioInfoShowFace only if the label is visible at that moment.
        If gstrWrExtPicSort = "BMP" Then
            frmRadioInfo.chkRadioInfo_7.Visible = True
            frmRadioInfo.btnRadioInfo_3.Visible = True
            frmRadioInfo.lblRadioInfo_19.Visible = True
            frmRadioInfo.chkRadioInfo_8.Visible = True

        ElseIf gstrWrExtPicSort = "JPG" Then
            frmRadioInfo.chkRadioInfo_7.Visible = True
            frmRadioInfo.btnRadioInfo_3.Visible = True
            frmRadioInfo.lblRadioInfo_19.Visible = True
            frmRadioInfo.chkRadioInfo_8.Visible = False

        Else
            frmRadioInfo.chkRadioInfo_7.Visible = False
            frmRadioInfo.btnRadioInfo_3.Visible = False
            frmRadioInfo.lblRadioInfo_19.Visible = False
            frmRadioInfo.chkRadioInfo_8.Visible = False
        End If

        ProgramOptMask_Dec()
        RadioInfoFetchConfig = True
    End Function
    ''' <summary>
    ''' Sets captions from the mstrSoftFace string table, arranges controls for the LYCG003 MCU,
    ''' hides fields per model and ID, fills the frequency-range lists and sets gbFreSingleBand.
    ''' Because it writes gbFreSingleBand, which RadioInfoShowFreRange reads, it has to run before
    ''' the range decoding.
    ''' </summary>
    Public Function RadioInfoShowFace() As Boolean
        frmRadioInfo.Text = mstrSoftFace(980)

        frmRadioInfo.lblRadioInfo_0.Text = mstrSoftFace(981)
        frmRadioInfo.lblRadioInfo_1.Text = mstrSoftFace(982)
        frmRadioInfo.lblRadioInfo_2.Text = mstrSoftFace(983)
        frmRadioInfo.lblRadioInfo_3.Text = mstrSoftFace(984)
        frmRadioInfo.lblRadioInfo_4.Text = mstrSoftFace(985)
        frmRadioInfo.lblRadioInfo_5.Text = mstrSoftFace(986)
        ' LYCG003 gives lblRadioInfo_6 and _7 the captions 1014 and 1812 instead of 989 and 990.
        If gstrMcuSort = "LYCG003" Then
            frmRadioInfo.lblRadioInfo_6.Text = mstrSoftFace(1014)
            frmRadioInfo.lblRadioInfo_7.Text = mstrSoftFace(1812)
        Else
            frmRadioInfo.lblRadioInfo_6.Text = mstrSoftFace(989)
            frmRadioInfo.lblRadioInfo_7.Text = mstrSoftFace(990)
        End If
        frmRadioInfo.lblRadioInfo_8.Text = mstrSoftFace(991)
        frmRadioInfo.lblRadioInfo_16.Text = mstrSoftFace(994)
        '加密信息 开机信息1, 2, 3, 4
        frmRadioInfo.lblRadioInfo_13.Text = mstrSoftFace(1795)
        frmRadioInfo.lblRadioInfo_14.Text = mstrSoftFace(1796)
        frmRadioInfo.lblRadioInfo_15.Text = mstrSoftFace(1797)
        frmRadioInfo.lblRadioInfo_17.Text = mstrSoftFace(1812)
        frmRadioInfo.lblRadioInfo_18.Text = mstrSoftFace(1789)

        frmRadioInfo.chkRadioInfo_0.Text = mstrSoftFace(973)
        frmRadioInfo.chkRadioInfo_1.Text = mstrSoftFace(974)
        frmRadioInfo.chkRadioInfo_2.Text = mstrSoftFace(975)
        frmRadioInfo.chkRadioInfo_3.Text = mstrSoftFace(958)
        frmRadioInfo.chkRadioInfo_7.Text = mstrSoftFace(1500)
        frmRadioInfo.chkRadioInfo_8.Text = mstrSoftFace(1505)

        frmRadioInfo.chkRadioInfo_9.Text = mstrSoftFace(1506)

        frmRadioInfo.btnRadioInfo_1.Text = mstrSoftFace(959)
        frmRadioInfo.btnRadioInfo_3.Text = mstrSoftFace(1501)

        '20110907-3
        If gstrMcuSort = "LYCG003" Then
            ' On LYCG003 the chip-status checkbox and combo appear only when
            ' gstrShowHbmMcu_AnChipStatus holds exactly that literal text.
            If gstrShowHbmMcu_AnChipStatus = "ShowHbmMcu_AnChipStatus" Then
                frmRadioInfo.chkRadioInfo_9.Visible = True
                frmRadioInfo.cboRadioInfo_8.Visible = True
            Else
                frmRadioInfo.chkRadioInfo_9.Visible = False
                frmRadioInfo.cboRadioInfo_8.Visible = False
            End If
            frmRadioInfo.btnRadioInfo_1.Visible = False
            ' Compacts the layout on LYCG003. Each label and text row sits a fixed step below
            ' lblRadioInfo_1 (35, 70, 105, 140, 175), and the lower controls are placed relative
            ' to chkRadioInfo_2, so chkRadioInfo_2 must be positioned before them.
            frmRadioInfo.lblRadioInfo_3.Top = frmRadioInfo.lblRadioInfo_1.Top + 35
            frmRadioInfo.txtRadioInfo_3.Top = frmRadioInfo.lblRadioInfo_1.Top + 35
            frmRadioInfo.lblRadioInfo_22.Top = frmRadioInfo.lblRadioInfo_1.Top + 35

            frmRadioInfo.lblRadioInfo_4.Top = frmRadioInfo.lblRadioInfo_1.Top + 70
            frmRadioInfo.txtRadioInfo_4.Top = frmRadioInfo.lblRadioInfo_1.Top + 70
            frmRadioInfo.lblRadioInfo_21.Top = frmRadioInfo.lblRadioInfo_1.Top + 70

            frmRadioInfo.lblRadioInfo_5.Top = frmRadioInfo.lblRadioInfo_1.Top + 105
            frmRadioInfo.txtRadioInfo_5.Top = frmRadioInfo.lblRadioInfo_1.Top + 105

            frmRadioInfo.lblRadioInfo_6.Top = frmRadioInfo.lblRadioInfo_1.Top + 140
            frmRadioInfo.txtRadioInfo_6.Top = frmRadioInfo.lblRadioInfo_1.Top + 140

            frmRadioInfo.lblRadioInfo_7.Top = frmRadioInfo.lblRadioInfo_1.Top + 175
            frmRadioInfo.txtRadioInfo_7.Top = frmRadioInfo.lblRadioInfo_1.Top + 175

            frmRadioInfo.chkRadioInfo_2.Top = frmRadioInfo.lblRadioInfo_1.Top + 210
            frmRadioInfo.chkRadioInfo_0.Top = frmRadioInfo.lblRadioInfo_1.Top + 245
            frmRadioInfo.chkRadioInfo_1.Top = frmRadioInfo.lblRadioInfo_1.Top + 280

            frmRadioInfo.chkRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 100 - 60
            frmRadioInfo.chkRadioInfo_1.Top = frmRadioInfo.chkRadioInfo_2.Top + 130 - 60

            frmRadioInfo.txtRadioInfo_27.Top = frmRadioInfo.chkRadioInfo_2.Top + 160 - 60 - 0
            frmRadioInfo.pbRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 160 - 60 - 0

            frmRadioInfo.btnDownloadNewVer.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0
            frmRadioInfo.btnRadioInfo_4.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0
            frmRadioInfo.btnRadioInfo_5.Top = frmRadioInfo.chkRadioInfo_2.Top + 210 - 60 - 0

            frmRadioInfo.lblRadioInfo_23.Top = frmRadioInfo.chkRadioInfo_2.Top + 250 - 60 - 0
            frmRadioInfo.tcRadioInfo_0.Top = frmRadioInfo.chkRadioInfo_2.Top + 290 - 60 - 0

            frmRadioInfo.chkRadioInfo_10.Top = frmRadioInfo.chkRadioInfo_2.Top + 590 - 65 - 15 - 0
            frmRadioInfo.chkRadioInfo_11.Top = frmRadioInfo.chkRadioInfo_2.Top + 620 - 65 - 15 - 0
            frmRadioInfo.chkRadioInfo_12.Top = frmRadioInfo.chkRadioInfo_2.Top + 650 - 65 - 15 - 0

            ' Horizontal positions are aligned to chkRadioInfo_2; pbRadioInfo_0 sits to the right
            ' of txtRadioInfo_27, using that box's width plus a 30-unit gap.
            frmRadioInfo.txtRadioInfo_27.Left = frmRadioInfo.chkRadioInfo_2.Left
            frmRadioInfo.pbRadioInfo_0.Left = frmRadioInfo.chkRadioInfo_2.Left + frmRadioInfo.txtRadioInfo_27.Width + 30

            frmRadioInfo.tcRadioInfo_0.Left = frmRadioInfo.chkRadioInfo_2.Left
            frmRadioInfo.btnDownloadNewVer.Left = frmRadioInfo.chkRadioInfo_2.Left
            frmRadioInfo.lblRadioInfo_23.Left = frmRadioInfo.chkRadioInfo_2.Left

            frmRadioInfo.btnRadioInfo_4.Left = frmRadioInfo.chkRadioInfo_2.Left + 280
            frmRadioInfo.btnRadioInfo_5.Left = frmRadioInfo.chkRadioInfo_2.Left + 600

            frmRadioInfo.chkRadioInfo_10.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
            frmRadioInfo.chkRadioInfo_11.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
            frmRadioInfo.chkRadioInfo_12.Left = frmRadioInfo.chkRadioInfo_2.Left + 50
        Else
            ' On other MCUs the auto-generation button and group box are shown only when
            ' gbAutoGenOp is set; nothing here hides them otherwise.
            If gbAutoGenOp Then
                frmRadioInfo.btnRadioInfo_2.Visible = True
                frmRadioInfo.gbRadioInfo_0.Visible = True
            End If
        End If

        ' Hides the encryption and power-on info fields for LYCG003 and for models 200 and 201
        ' that pass the ID test. In that test &H3F And &HF0 combine to &H30, so only bits 4 and 5
        ' are compared: &H10 needs bit 4 set and bit 5 clear, and bits 6 and 7 are ignored.
        If (gstrMcuSort = "LYCG003") Or ((gi_RADIO_MODEL = 200) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
            Or ((gi_RADIO_MODEL = 201) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            frmRadioInfo.lblRadioInfo_13.Visible = False
            frmRadioInfo.lblRadioInfo_14.Visible = False
            frmRadioInfo.lblRadioInfo_15.Visible = False
            frmRadioInfo.lblRadioInfo_18.Visible = False
            frmRadioInfo.txtRadioInfo_13.Visible = False
            frmRadioInfo.txtRadioInfo_14.Visible = False
            frmRadioInfo.txtRadioInfo_15.Visible = False
            frmRadioInfo.txtRadioInfo_16.Visible = False
            frmRadioInfo.lblRadioInfo_17.Visible = False
            frmRadioInfo.txtRadioInfo_17.Visible = False
        End If
        '20120621 start
        If gbShowSelCall Then
            ' With gbShowSelCall set, the 32-byte text at setmode +800 is neither shown here nor
            ' loaded by PwrOnInfo_CodeToShow.
            frmRadioInfo.lblRadioInfo_17.Visible = False
            frmRadioInfo.txtRadioInfo_17.Visible = False
        End If
        '20120621 end

        '20140906 start
        If gi_RADIO_MODEL = 204 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            ' Models 204 and 198 each hide single fields, using the same bit 4/5 ID test.
            frmRadioInfo.lblRadioInfo_17.Visible = False
            frmRadioInfo.txtRadioInfo_17.Visible = False
        End If

        If gi_RADIO_MODEL = 198 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmRadioInfo.lblRadioInfo_18.Visible = False
            frmRadioInfo.txtRadioInfo_16.Visible = False
        End If

        '20100714 start
        frmRadioInfo.cboRadioInfo_0.Items.Clear()
        ' Fills the range drop-downs. cboRadioInfo_0 is cleared first in every branch, and
        ' cboRadioInfo_2 is cleared only in branches that refill it. The named range code gets
        ' three fixed ranges and a disabled cboRadioInfo_7 with index 2 selected, and model 202
        ' gets two ranges. A non-empty extension list replaces the built-in list; otherwise the 24
        ' built-in ranges go into both lists.
        If gstrModelNameRangeCode = "RP103203303" Then
            frmRadioInfo.cboRadioInfo_0.Items.Add("446.00000 - 446.98750 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 174.00000 MHz")
            frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 480.00000 MHz")

            frmRadioInfo.cboRadioInfo_0.Enabled = True

            frmRadioInfo.cboRadioInfo_7.Enabled = False
            frmRadioInfo.cboRadioInfo_7.Visible = True
            frmRadioInfo.cboRadioInfo_7.Items.Clear()
            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.Items.Add("RP-103/203/303")
            frmRadioInfo.cboRadioInfo_7.SelectedIndex = 2

        Else
            If (gi_RADIO_MODEL = 202) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
                frmRadioInfo.cboRadioInfo_7.Visible = False
                frmRadioInfo.cboRadioInfo_0.Enabled = True
                frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 174.00000 MHz")
                frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 480.00000 MHz")

                frmRadioInfo.cboRadioInfo_2.Items.Clear()
                frmRadioInfo.cboRadioInfo_2.Items.Add("136.00000 - 174.00000 MHz")
                frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 480.00000 MHz")
            Else
                If giFreRange_ExtCnt > 0 Then
                    frmRadioInfo.cboRadioInfo_7.Visible = False
                    frmRadioInfo.cboRadioInfo_0.Enabled = True
                    frmRadioInfo.cboRadioInfo_2.Items.Clear()
                    ' giFreRange_ExtCnt entries from index 0 are copied into both lists in the
                    ' same order, so the two drop-downs share item indexes.
                    For iCntSpeCh As Integer = 0 To giFreRange_ExtCnt - 1
                        frmRadioInfo.cboRadioInfo_0.Items.Add(arrgstrFreRange_ExtList(iCntSpeCh))
                        frmRadioInfo.cboRadioInfo_2.Items.Add(arrgstrFreRange_ExtList(iCntSpeCh))
                    Next
                Else
                    frmRadioInfo.cboRadioInfo_7.Visible = False
                    frmRadioInfo.cboRadioInfo_0.Enabled = True
                    ' Built-in ranges in MHz with five decimals, the same format
                    ' RadioInfoShowFreRange writes; the same list goes into cboRadioInfo_2 below
                    ' in the same order.
                    frmRadioInfo.cboRadioInfo_0.Items.Add("134.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("136.00000 - 150.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("150.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("130.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("200.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 246.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 247.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("245.00000 - 248.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 400.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 399.98750 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("320.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("350.00000 - 399.98750 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 470.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 480.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 440.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("440.00000 - 480.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("470.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("400.00000 - 590.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("134.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("430.00000 - 439.98750 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("120.00000 - 599.98750 MHz")
                    frmRadioInfo.cboRadioInfo_0.Items.Add("108.00000 - 135.95000 MHz")

                    frmRadioInfo.cboRadioInfo_2.Items.Clear()
                    frmRadioInfo.cboRadioInfo_2.Items.Add("134.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("136.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("136.00000 - 150.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("150.00000 - 174.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("130.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("200.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 246.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 247.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("245.00000 - 248.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 400.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 399.98750 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("320.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("350.00000 - 399.98750 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 470.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 480.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 440.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("440.00000 - 480.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("470.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 520.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("400.00000 - 590.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("134.00000 - 260.00000 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("430.00000 - 439.98750 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("120.00000 - 599.98750 MHz")
                    frmRadioInfo.cboRadioInfo_2.Items.Add("108.00000 - 135.95000 MHz")
                End If
            End If
        End If
        '20100714 end

        If gbNoShowFreRange Then
            ' When ranges may not be picked, the stored range strings are shown read-only instead.
            ' Val of the first three characters gives the whole-MHz part, so a string starting
            ' "136" yields 136. A box is shown only for a string of at least nine characters whose
            ' MHz part lies in 120..600; a non-numeric start gives 0 and fails the test.
            Dim iFre_Low, iFre_High As Integer
            iFre_Low = CInt(Val(Mid$(gstrFreRange_0, 1, 3)))
            iFre_High = CInt(Val(Mid$(gstrFreRange_1, 1, 3)))

            frmRadioInfo.lblRadioInfo_1.Visible = False
            frmRadioInfo.cboRadioInfo_0.Visible = False
            If (gstrFreRange_0.Length < 9) Or (iFre_Low < 120) Or (iFre_Low > 600) Then
                frmRadioInfo.txtRadioInfo_18.Visible = False
            Else
                frmRadioInfo.lblRadioInfo_1.Visible = True
                frmRadioInfo.txtRadioInfo_18.Visible = True
                frmRadioInfo.txtRadioInfo_18.Text = gstrFreRange_0
            End If

            frmRadioInfo.lblRadioInfo_16.Visible = False
            frmRadioInfo.cboRadioInfo_2.Visible = False
            ' The second range drop-down is hidden in this branch whatever happens to the text
            ' boxes, so the radio is treated as single-band.
            gbFreSingleBand = True
            If (gstrFreRange_1.Length < 9) Or (iFre_High < 120) Or (iFre_High > 600) Then
                frmRadioInfo.txtRadioInfo_19.Visible = False
            Else
                frmRadioInfo.lblRadioInfo_16.Visible = True
                frmRadioInfo.txtRadioInfo_19.Visible = True
                frmRadioInfo.txtRadioInfo_19.Text = gstrFreRange_1
            End If

            ' When either range is unavailable, both labels take caption 1013.
            If (frmRadioInfo.txtRadioInfo_18.Visible = False) Or (frmRadioInfo.txtRadioInfo_19.Visible = False) Then
                frmRadioInfo.lblRadioInfo_1.Text = mstrSoftFace(1013)
                frmRadioInfo.lblRadioInfo_16.Text = mstrSoftFace(1013)
            End If

        Else
            '20091229 add following code 
            If ((gi_RADIO_MODEL = 185) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 194) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 194) And (gbytRadioIdLow_Cfg And &HF0) = &H20) _
                Or ((gi_RADIO_MODEL = 195) And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 179) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 192) And gbytRadioIdLow_Cfg = &H12) _
                Or ((gi_RADIO_MODEL = 193) And gbytRadioIdLow_Cfg = &H12) _
                Or ((gi_RADIO_MODEL = 184) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 178) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 181) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 183) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 199) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 205) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 202) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Or ((gi_RADIO_MODEL = 177) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) _
                Then
                ' These model and ID pairs use a second band: the second range controls are shown
                ' and gbFreSingleBand is cleared. Model 194 accepts ID high nibbles 1 and 2,
                ' models 192 and 193 need the exact ID &H12, and entries using &H3F And &HF0 test
                ' only bits 4 and 5.
                frmRadioInfo.lblRadioInfo_16.Visible = True
                frmRadioInfo.cboRadioInfo_2.Visible = True
                gbFreSingleBand = False

            Else
                ' All other models are single-band, so RadioInfoShowFreRange will overwrite the
                ' second range with fixed values.
                frmRadioInfo.lblRadioInfo_16.Visible = False
                frmRadioInfo.cboRadioInfo_2.Visible = False
                gbFreSingleBand = True
                frmRadioInfo.lblRadioInfo_1.Text = mstrSoftFace(1013)
            End If
        End If

        ' Model 40 replaces the first range picker with txtRadioInfo_20, which ShowSoftVer fills.
        If (gi_RADIO_MODEL = 40) And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmRadioInfo.lblRadioInfo_1.Visible = False
            frmRadioInfo.cboRadioInfo_0.Visible = False
            frmRadioInfo.txtRadioInfo_20.Visible = True
            ShowSoftVer()
        End If

        ' Model 181 shows the same text box, filled by ShowT7600UvMainVer, and keeps the range
        ' picker visible.
        If (gi_RADIO_MODEL = 181) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            frmRadioInfo.txtRadioInfo_20.Visible = True
            ShowT7600UvMainVer()
        End If


        ' The caption gives the required picture size as columns * rows after the format prefix;
        ' for example, giWrExtPicSizeCol 128 and giWrExtPicSizeRow 160 give "128 * 160".
        If frmRadioInfo.lblRadioInfo_19.Visible = True Then
            If gstrWrExtPicSort = "JPG" Then
                frmRadioInfo.lblRadioInfo_19.Text = mstrSoftFace(1503) & CStr(giWrExtPicSizeCol) & " * " & CStr(giWrExtPicSizeRow)
            ElseIf gstrWrExtPicSort = "BMP" Then
                frmRadioInfo.lblRadioInfo_19.Text = mstrSoftFace(1502) & CStr(giWrExtPicSizeCol) & " * " & CStr(giWrExtPicSizeRow)
            Else
                frmRadioInfo.lblRadioInfo_19.Text = ""
            End If
        End If
        ' Listed model and ID pairs pre-check the model-icon box, but only while it is visible.
        ' Model 207 matches with any ID, and the model 196 entry with &H3F And &HF0 = &H30 needs
        ' both bits 4 and 5 set.
        If ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H14) Or _
        ((gi_RADIO_MODEL = 191) And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or _
        ((gi_RADIO_MODEL = 191) And (gbytRadioIdLow_Cfg And &H3F) = &H15) Or _
        ((gi_RADIO_MODEL = 191) And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H22) Or _
        ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H12) Or _
        ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or _
        ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H14) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F) = &H1B) Or _
        ((gi_RADIO_MODEL = 196) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Or _
        ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H17) Or _
        ((gi_RADIO_MODEL = 176) And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or _
        ((gi_RADIO_MODEL = 206) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or _
        ((gi_RADIO_MODEL = 207)) Or _
        ((gi_RADIO_MODEL = 203) And (gbytRadioIdLow_Cfg And &H3F) = &H11) Then
            If frmRadioInfo.chkRadioInfo_3.Visible = True Then
                frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        End If

        ' On LYCG003 the two text boxes receive fixed help text in the program's Chinese, built
        ' line by line with vbCrLf.
        If gstrMcuSort = "LYCG003" Then
            Dim strTmpInfo As String
            strTmpInfo = "  如果需要将参数设置为芯片烧写后的默认值, 请按如下操作: "
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "    1: 保存文件, 文件名的格式要求: 默认文件--厂家名--机型--4816或4818或4819--工作电压.la100"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "        示例: 默认文件--联灿电子--LC1688--4829--8.4伏.la100"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "    2: 请加QQ: 10001 , 将生产文件发给此QQ, 谢谢支持!"
            frmRadioInfo.txtRadioInfo_25.Text = strTmpInfo

            strTmpInfo = "在信道 1: 按侧键2开机: 进行通用和跳频及防破码的测频(默认使用这种方法)"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "在信道 1: 按PTT+侧键2开机: 进行特殊测频"
            strTmpInfo = strTmpInfo & vbCrLf & "          (测频机:1:红灯亮时先松开发射机PTT, 2:红灯灭时再次按下发射机PTT)"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "在信道 2: 按侧键2开机: 进入无线复制接收"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "在信道 2: 按PTT+侧键2开机: 进入无线复制发射"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "在信道14: 按PTT开机: 进入老化"
            strTmpInfo = strTmpInfo & vbCrLf
            strTmpInfo = strTmpInfo & vbCrLf & "在信道15: 按PTT+侧键2开机: 此时绿灯闪,在5秒内切到16信道,进入信道生成并进行无线复制发射."
            strTmpInfo = strTmpInfo & vbCrLf & "          1: 接收机提前进入无线复制接收"
            strTmpInfo = strTmpInfo & vbCrLf & "          2: 此功能可以不用写频就可以快速实现多台对讲机对讲"
            frmRadioInfo.txtRadioInfo_26.Text = strTmpInfo

            ' The adjustment-download controls appear only when gbAdj4816Enable and gbOnlyAdjMode
            ' are both True. btnRadioInfo_1 is hidden by assigning 0, which Option Strict Off
            ' converts to False.
            If (gbAdj4816Enable = True) And (gbOnlyAdjMode = True) Then
                frmRadioInfo.tcRadioInfo_0.Visible = True
                frmRadioInfo.txtRadioInfo_27.Visible = True
                frmRadioInfo.btnDownloadNewVer.Visible = True
                frmRadioInfo.btnRadioInfo_4.Visible = True
                frmRadioInfo.btnRadioInfo_5.Visible = True
                frmRadioInfo.lblRadioInfo_23.Visible = True
                frmRadioInfo.pbRadioInfo_0.Visible = True
                frmRadioInfo.btnRadioInfo_1.Visible = 0
            End If
        End If

        RadioInfoShowFace = True
    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function RadioInfoShowFreRange() As Boolean
        ' Decodes the two frequency ranges stored as packed BCD in the setmode block into
        ' mlngFreLow/High/Min/Max slots 0 and 2 and into the range combo texts. An invalid stored
        ' range is replaced by a default, and the default bytes are written back into
        ' gbytMcuFlash, so a later write to the radio carries the corrected values.
        Dim iAddr As Integer
        Dim iBPff0, iBPff1, iBPff2 As Long
        Dim strShowFreRange_High, strShowFreRange_Low As String

        ProgramOptMask_Inc()

        iAddr = giSETMOMDE_ADDR_START + 112
        ' Each range edge is four bytes of packed BCD, least significant byte first, in units of
        ' 10 Hz. Bytes 3 and 2 give the upper four digits and bytes 1 and 0 the lower four.
        ' Example: bytes 00 00 40 13 give 1340, then 1340*10000 + 0 = 13400000, shown as 134.00000
        ' MHz after dividing by 100000. Masking the low nibble first makes the division by &H10
        ' exact.
        iBPff0 = ((gbytMcuFlash(iAddr + 3) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 3) And &HF) * 100 + ((gbytMcuFlash(iAddr + 2) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 2) And &HF)
        iBPff0 = iBPff0 * 10000 + ((gbytMcuFlash(iAddr + 1) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 1) And &HF) * 100 + ((gbytMcuFlash(iAddr + 0) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 0) And &HF)
        iBPff1 = ((gbytMcuFlash(iAddr + 7) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 7) And &HF) * 100 + ((gbytMcuFlash(iAddr + 6) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 6) And &HF)
        iBPff1 = iBPff1 * 10000 + ((gbytMcuFlash(iAddr + 5) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 5) And &HF) * 100 + ((gbytMcuFlash(iAddr + 4) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 4) And &HF)
        ' A range is valid when both edges lie in 10800000..66000000 (108 to 660 MHz) and the high
        ' edge is not below the low one. Otherwise band one falls back to 134–174 MHz, and the
        ' matching BCD bytes are stored so flash and memory agree.
        If (iBPff0 < 10800000) Or (iBPff0 > 66000000) Or (iBPff1 < 10800000) Or (iBPff1 > 66000000) Or (iBPff1 < iBPff0) Then
            iBPff0 = 13400000
            iBPff1 = 17400000
            gbytMcuFlash(iAddr + 0) = &H0
            gbytMcuFlash(iAddr + 1) = &H0
            gbytMcuFlash(iAddr + 2) = &H40
            gbytMcuFlash(iAddr + 3) = &H13
            gbytMcuFlash(iAddr + 4) = &H0
            gbytMcuFlash(iAddr + 5) = &H0
            gbytMcuFlash(iAddr + 6) = &H40
            gbytMcuFlash(iAddr + 7) = &H17
        End If
        mlngFreLow(0) = iBPff0
        mlngFreHigh(0) = iBPff1
        mlngFreMin(0) = iBPff0
        mlngFreMax(0) = iBPff1
        ' Format "000.00000" gives three integer digits and five decimals, the same form as the
        ' built-in list entries, so the combo text equals an item when the range is one of them.
        strShowFreRange_Low = Format((iBPff0 / 100000), "000.00000")
        strShowFreRange_High = Format((iBPff1 / 100000), "000.00000")
        frmRadioInfo.cboRadioInfo_0.Text = strShowFreRange_Low & " - " & strShowFreRange_High & " MHz"

        ' The second band starts eight bytes further on and uses the same encoding; its default is
        ' 400–520 MHz (bytes 00 00 00 40 and 00 00 00 52).
        iAddr = giSETMOMDE_ADDR_START + 120
        iBPff0 = ((gbytMcuFlash(iAddr + 3) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 3) And &HF) * 100 + ((gbytMcuFlash(iAddr + 2) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 2) And &HF)
        iBPff0 = iBPff0 * 10000 + ((gbytMcuFlash(iAddr + 1) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 1) And &HF) * 100 + ((gbytMcuFlash(iAddr + 0) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 0) And &HF)
        iBPff1 = ((gbytMcuFlash(iAddr + 7) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 7) And &HF) * 100 + ((gbytMcuFlash(iAddr + 6) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 6) And &HF)
        iBPff1 = iBPff1 * 10000 + ((gbytMcuFlash(iAddr + 5) And &HF0) / &H10) * 1000 + (gbytMcuFlash(iAddr + 5) And &HF) * 100 + ((gbytMcuFlash(iAddr + 4) And &HF0) / &H10) * 10 + (gbytMcuFlash(iAddr + 4) And &HF)
        If (iBPff0 < 10800000) Or (iBPff0 > 66000000) Or (iBPff1 < 10800000) Or (iBPff1 > 66000000) Or (iBPff1 < iBPff0) Then
            iBPff0 = 40000000
            iBPff1 = 52000000

            gbytMcuFlash(iAddr + 0) = &H0
            gbytMcuFlash(iAddr + 1) = &H0
            gbytMcuFlash(iAddr + 2) = &H0
            gbytMcuFlash(iAddr + 3) = &H40
            gbytMcuFlash(iAddr + 4) = &H0
            gbytMcuFlash(iAddr + 5) = &H0
            gbytMcuFlash(iAddr + 6) = &H0
            gbytMcuFlash(iAddr + 7) = &H52
        End If

        ' In single-band mode the second band is forced to fixed values, both in mlng slot 2 and
        ' in its eight flash bytes, whatever was decoded above.
        If gbFreSingleBand = True Then
            iBPff0 = 663
            iBPff1 = 665

            gbytMcuFlash(iAddr + 0) = &H97
            gbytMcuFlash(iAddr + 1) = &H2
            gbytMcuFlash(iAddr + 2) = &H0
            gbytMcuFlash(iAddr + 3) = &H0

            gbytMcuFlash(iAddr + 4) = &H99
            gbytMcuFlash(iAddr + 5) = &H2
            gbytMcuFlash(iAddr + 6) = &H0
            gbytMcuFlash(iAddr + 7) = &H0
        End If

        mlngFreLow(2) = iBPff0
        mlngFreHigh(2) = iBPff1
        mlngFreMin(2) = iBPff0
        mlngFreMax(2) = iBPff1
        strShowFreRange_Low = Format((iBPff0 / 100000), "000.00000")
        strShowFreRange_High = Format((iBPff1 / 100000), "000.00000")
        frmRadioInfo.cboRadioInfo_2.Text = strShowFreRange_Low & " - " & strShowFreRange_High & " MHz"

        ProgramOptMask_Dec()
        RadioInfoShowFreRange = True

    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function RadioInfoShowWrTime() As Boolean

        ' The write timestamp is the 16 bytes at setmode +784 that RadioInfoSetWrTime fills.
        ProgramOptMask_Inc()
        frmRadioInfo.txtRadioInfo_5.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 784, 16)
        ProgramOptMask_Dec()
        RadioInfoShowWrTime = True
    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function DatToShowInfo(ByVal iAddr As Integer, ByVal iMaxCnt As Integer) As String
        ' Decodes a text field from gbytMcuFlash starting at iAddr. Bytes &H20..&H7E are ASCII and
        ' count 1. A byte between CHS1616_SFT_HIGH_MIN and CHS1616_SFT_HIGH_MAX starts a two-byte
        ' character whose UTF-16 code is (byte - CHS1616_SFT_ADD_BASE)*256 + next byte, counted 2.
        ' Reading stops at any other byte, such as the &HFF fill ShowInfoToDat leaves, at a
        ' two-byte code above CHS1616_LAST_ADDR, or once the count reaches iMaxCnt.
        Dim bFlgRd As Boolean
        Dim strInfoTmp, strRetInfo As String
        Dim byTL(1) As Byte
        Dim iCntHT As Integer

        bFlgRd = True
        strRetInfo = ""
        iCntHT = 0
        Do While bFlgRd = True
            ' byTL is little-endian UTF-16 with byte 0 as the low byte, so &H41 followed by &H00
            ' decodes to "A".
            If (gbytMcuFlash(iAddr) >= &H20) And (gbytMcuFlash(iAddr) <= &H7E) Then
                byTL(0) = gbytMcuFlash(iAddr)
                byTL(1) = 0
                strRetInfo = strRetInfo & Unicode.GetString(byTL, 0, 2)
                iAddr = iAddr + 1
                iCntHT = iCntHT + 1
                ' The limit is tested after adding, so a two-byte character starting at count 15
                ' of 16 is still taken and the count ends at 17.
                If iCntHT >= iMaxCnt Then bFlgRd = False

            ElseIf (gbytMcuFlash(iAddr) >= CHS1616_SFT_HIGH_MIN) And (gbytMcuFlash(iAddr) <= CHS1616_SFT_HIGH_MAX) Then
                If (gbytMcuFlash(iAddr + 1) + ((gbytMcuFlash(iAddr) - CHS1616_SFT_ADD_BASE) * 256)) > CHS1616_LAST_ADDR Then
                    bFlgRd = False
                Else
                    byTL(0) = gbytMcuFlash(iAddr + 1)
                    byTL(1) = gbytMcuFlash(iAddr) - CHS1616_SFT_ADD_BASE
                    strInfoTmp = Unicode.GetString(byTL, 0, 2)
                    strRetInfo = strRetInfo & strInfoTmp
                    iAddr = iAddr + 2
                    iCntHT = iCntHT + 2
                    If iCntHT >= iMaxCnt Then bFlgRd = False
                End If
            Else
                bFlgRd = False
            End If
        Loop
        '****************
        '"繁体中文"
        If gintLangSel = 2 Then
            ' With gintLangSel 2 the decoded text is converted to Traditional Chinese;
            ' ShowInfoToDat converts it back to Simplified before storing.
            strRetInfo = StrConv(strRetInfo, vbTraditionalChinese, 1033)
        End If

        DatToShowInfo = strRetInfo
    End Function
    ''' <summary>
    ''' Same decoding as DatToShowInfo, but over the caller's arrbytBuf instead of gbytMcuFlash;
    ''' iAddr and iMaxCnt mean the same.
    ''' </summary>
    Public Function BufDatToShowInfo(ByVal arrbytBuf() As Byte, ByVal iAddr As Integer, _
                                     ByVal iMaxCnt As Integer) As String
        Dim bFlgRd As Boolean
        Dim strInfoTmp, strRetInfo As String
        Dim byTL(1) As Byte
        Dim iCntHT As Integer

        bFlgRd = True
        strRetInfo = ""
        iCntHT = 0
        Do While bFlgRd = True
            If (arrbytBuf(iAddr) >= &H20) And (arrbytBuf(iAddr) <= &H7E) Then
                byTL(0) = arrbytBuf(iAddr)
                byTL(1) = 0
                strRetInfo = strRetInfo & Unicode.GetString(byTL, 0, 2)
                iAddr = iAddr + 1
                iCntHT = iCntHT + 1
                If iCntHT >= iMaxCnt Then
                    bFlgRd = False
                End If

            ElseIf (arrbytBuf(iAddr) >= CHS1616_SFT_HIGH_MIN) And (arrbytBuf(iAddr) <= CHS1616_SFT_HIGH_MAX) Then
                If arrbytBuf(iAddr + 1) + ((arrbytBuf(iAddr) - CHS1616_SFT_ADD_BASE) * 256) > CHS1616_LAST_ADDR Then
                    bFlgRd = False
                Else
                    byTL(0) = arrbytBuf(iAddr + 1)
                    byTL(1) = arrbytBuf(iAddr) - CHS1616_SFT_ADD_BASE
                    strInfoTmp = Unicode.GetString(byTL, 0, 2)
                    strRetInfo = strRetInfo & strInfoTmp
                    iAddr = iAddr + 2
                    iCntHT = iCntHT + 2
                    If iCntHT >= iMaxCnt Then bFlgRd = False
                End If
            Else
                bFlgRd = False
            End If
        Loop
        '****************
        '"繁体中文"
        If gintLangSel = 2 Then
            strRetInfo = StrConv(strRetInfo, vbTraditionalChinese, 1033)
        End If

        BufDatToShowInfo = strRetInfo
    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function ShowInfoToDat(ByVal strInfo As String, ByVal iAddr As Integer, _
                                  ByVal iBufCnt As Integer, ByVal iMaxColCnt As Integer) As Boolean
        ' Encodes strInfo into gbytMcuFlash at iAddr in the format DatToShowInfo reads. iBufCnt
        ' bytes are first set to &HFF so text left from a longer old value is erased and the
        ' reader stops at the first unused byte. iMaxColCnt is a width budget: one-byte characters
        ' cost 8 and two-byte ones 16, so 16 and 128 allow 16 ASCII or 8 wide characters. Returns
        ' True whenever it completes.
        Dim strTmpInfo, strTmpOne As String
        Dim byTmp(1) As Byte
        Dim iCnt, iJ As Integer

        If gintLangSel = 2 Then
            strInfo = StrConv(strInfo, vbSimplifiedChinese, &H804)
        End If

        For iCnt = 0 To (iBufCnt - 1)
            gbytMcuFlash(iAddr + iCnt) = &HFF
        Next iCnt

        If Len(strInfo) >= 1 Then
            strTmpInfo = strInfo
            iJ = 0
            For iCnt = 0 To (Len(strInfo) - 1)
                strTmpOne = Mid(strTmpInfo, iCnt + 1, 1)
                ' Unicode.GetBytes returns UTF-16LE, two bytes per character; byTmp(1) is the high
                ' byte, which is zero for characters up to &HFF.
                byTmp = Unicode.GetBytes(strTmpOne)

                ' Example: "A中" writes &H41 (width 8), then for U+4E2D writes &H4E +
                ' CHS1616_SFT_ADD_BASE followed by &H2D, for a total width of 24.
                If byTmp(1) = 0 Then
                    If iJ + 8 > iMaxColCnt Then Exit For
                    gbytMcuFlash(iAddr) = byTmp(0)
                    iAddr = iAddr + 1
                    iJ = iJ + 8
                Else
                    If iJ + 16 > iMaxColCnt Then Exit For
                    ' A high byte of &HB0 or above ends the encoding, so that character and all
                    ' after it are dropped and the rest of the buffer stays &HFF.
                    If byTmp(1) >= &HB0 Then Exit For
                    gbytMcuFlash(iAddr) = byTmp(1) + CHS1616_SFT_ADD_BASE
                    gbytMcuFlash(iAddr + 1) = byTmp(0)
                    iAddr = iAddr + 2
                    iJ = iJ + 16
                End If
            Next iCnt
        End If

        ShowInfoToDat = True

    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function RadioInfoShowEmbedInfo(ByVal iArr As Integer) As Boolean

        ' Index 1 shows the 16-byte text at setmode +352 and index 2 the one at +368. Other
        ' indexes show neither but still run the LYCG003 block below.
        ProgramOptMask_Inc()

        If iArr = 1 Then
            frmRadioInfo.txtRadioInfo_6.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 352, 16)
        End If
        If iArr = 2 Then
            frmRadioInfo.txtRadioInfo_7.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 368, 16)
        End If

        '20101116 adj4816
        If (gstrMcuSort = "LYCG003") Then
            If (gbAdj4816Enable = True) Then
                Dim tmpstrRadioInfo_27 As String
                ' The adjustment text lives at fixed address &HFC00 and is read up to 128 counts.
                ' It runs on each call, so RadioInfoFetchConfig sets this box twice with the same
                ' value. Text longer than 10 characters loses up to ten trailing "-", stopping at
                ' the first non-dash; for example "V1.2-------" becomes "V1.2".
                tmpstrRadioInfo_27 = DatToShowInfo(&HFC00, 128)
                If Len(tmpstrRadioInfo_27) > 10 Then
                    Dim tmpicntk As Integer
                    For tmpicntk = 0 To 9
                        If Mid(tmpstrRadioInfo_27, Len(tmpstrRadioInfo_27), 1) = "-" Then
                            tmpstrRadioInfo_27 = Mid(tmpstrRadioInfo_27, 1, Len(tmpstrRadioInfo_27) - 1)
                        Else
                            Exit For
                        End If
                    Next
                End If
                frmRadioInfo.txtRadioInfo_27.Text = tmpstrRadioInfo_27
            End If

        End If
        ProgramOptMask_Dec()
        RadioInfoShowEmbedInfo = True
    End Function

    ''##########################################################################################################
    ''##########################################################################################################
    Public Function PwrOnInfo_CodeToShow(ByVal iArr As Integer) As Boolean

        ' Power-on texts 1 to 4 sit in consecutive 16-byte slots at setmode +288, +304, +320 and
        ' +336, just below the embedded texts at +352 and +368.
        ProgramOptMask_Inc()

        If iArr = 1 Then
            frmRadioInfo.txtRadioInfo_13.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 288, 16)
        End If
        If iArr = 2 Then
            frmRadioInfo.txtRadioInfo_14.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 304, 16)
        End If
        If iArr = 3 Then
            frmRadioInfo.txtRadioInfo_15.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 320, 16)
        End If
        If iArr = 4 Then
            frmRadioInfo.txtRadioInfo_16.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 336, 16)
        End If

        '信道化选呼信息
        If (iArr = 4) And (gbShowSelCall = False) Then
            ' With index 4 and gbShowSelCall False, the 32-byte text at setmode +800 is loaded as
            ' well; it shares the index-4 call rather than having an index of its own.
            frmRadioInfo.txtRadioInfo_17.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 800, 32)
        End If

        ProgramOptMask_Dec()
        PwrOnInfo_CodeToShow = True
    End Function
    ''' <summary>
    ''' Stores an embedded text into its 16-byte slot with a 128-unit width budget; the Boolean from
    ''' ShowInfoToDat is not used and True is returned.
    ''' </summary>
    Public Function RadioInfoEmbedInfoShowToCode(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean
        Dim bFlgTmp As Boolean

        bFlgTmp = ShowInfoToDat(strInfo, iAddr, 16, 128)
        RadioInfoEmbedInfoShowToCode = True
    End Function
    ''' <summary>
    ''' Same encoding and limits as RadioInfoEmbedInfoShowToCode, used for the power-on text slots.
    ''' </summary>
    Public Function PwrOnInfo_ShowToCode(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean
        Dim bFlgTmp As Boolean

        bFlgTmp = ShowInfoToDat(strInfo, iAddr, 16, 128)
        PwrOnInfo_ShowToCode = True
    End Function

    '###########################################################################################
    '###########################################################################################
    Public Function ShowScrFreToSaveDat(ByVal strScrFre As String, ByVal iChArr As Integer) As Boolean
        ' Stores a scrambling frequency in Hz into bytes 1 and 2 of the channel's 16-byte record;
        ' bFlgErr is True for valid input, meaning non-empty, numeric and in 360..3600. The stored
        ' value is CInt(f * 258111 / 25000), little-endian: 3000 gives 30973.32, then 30973 =
        ' &H78FD, so byte 1 = &HFD and byte 2 = &H78. Invalid or empty input writes &HFF &HFF,
        ' which the reader treats as unset.
        Dim bFlgErr As Boolean
        Dim iScrFre As Integer
        Dim iAddrTmp As Integer
        On Error GoTo errHandle

        bFlgErr = False

        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)

        If ((strScrFre <> "") And (IsNumeric(strScrFre))) Then
            iScrFre = CInt(strScrFre)
            If (iScrFre >= 360) And (iScrFre <= 3600) Then
                bFlgErr = True
            End If
        End If
        If bFlgErr Then
            iScrFre = CInt(((iScrFre * 258111) / 25000))
            gbytMcuFlash(iAddrTmp + 1) = iScrFre Mod &H100
            gbytMcuFlash(iAddrTmp + 2) = iScrFre \ &H100
        Else
            gbytMcuFlash(iAddrTmp + 1) = &HFF
            gbytMcuFlash(iAddrTmp + 2) = &HFF
        End If
        ShowScrFreToSaveDat = True


        Exit Function
errHandle:
        ShowScrFreToSaveDat = False
    End Function
    ''' <summary>
    ''' Maps the group label to 0..7 and stores it in bits 0–2 of byte 15 of the channel's 32-byte
    ''' record, keeping bits 3–7 with mask &amp;HF8. Any unrecognised text gives 7, the same as
    ''' "8-3400". Example: "3-2900" on a byte of &amp;HFF gives &amp;HF8 Or 2 = &amp;HFA.
    ''' </summary>
    Public Function ShowScrGrpToSaveDat(ByVal strScrGrp As String, ByVal iChArr As Integer) As Boolean
        Dim iAddrTmp, iScrGrp As Integer
        On Error GoTo errHandle

        If strScrGrp = "1-2700" Then
            iScrGrp = 0
        ElseIf strScrGrp = "2-2800" Then
            iScrGrp = 1
        ElseIf strScrGrp = "3-2900" Then
            iScrGrp = 2
        ElseIf strScrGrp = "4-3000" Then
            iScrGrp = 3
        ElseIf strScrGrp = "5-3100" Then
            iScrGrp = 4
        ElseIf strScrGrp = "6-3200" Then
            iScrGrp = 5
        ElseIf strScrGrp = "7-3300" Then
            iScrGrp = 6
        Else '"8-3400"
            iScrGrp = 7
        End If

        iAddrTmp = giCHINFO_ADDR_START + (iChArr * 32) + 15
        gbytMcuFlash(iAddrTmp) = gbytMcuFlash(iAddrTmp) And &HF8
        gbytMcuFlash(iAddrTmp) = gbytMcuFlash(iAddrTmp) Or iScrGrp

        ShowScrGrpToSaveDat = True


        Exit Function
errHandle:
        ShowScrGrpToSaveDat = False
    End Function


    ''' <summary>
    ''' Reverses ShowScrFreToSaveDat and returns "" when both bytes are &amp;HFF. Otherwise the raw
    ''' value is scaled by 10*25000/258111, rounded half up on the extra digit, and that digit is
    ''' dropped. Example: 30973 gives 7743250000 \ 258111 = 29999; the last digit 9 is at least 5,
    ''' giving 30004, and \ 10 gives 3000. A result outside 360..3600 is shown as 3400.
    ''' </summary>
    Public Function SaveDatToShowScrFre(ByVal iChArr As Integer) As String
        Dim strScrFreShowTmp As String
        Dim lScrFre_Tmp As Long
        Dim iAddrTmp As Integer
        On Error GoTo errHandle


        strScrFreShowTmp = ""
        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)
        If (gbytMcuFlash(iAddrTmp + 1) <> &HFF) Or (gbytMcuFlash(iAddrTmp + 2) <> &HFF) Then
            ' Long arithmetic is needed here because 30973 * 250000 is beyond the Integer range.
            lScrFre_Tmp = CLng(gbytMcuFlash(iAddrTmp + 2)) * &H100 + gbytMcuFlash(iAddrTmp + 1)
            lScrFre_Tmp = (lScrFre_Tmp * 10 * 25000) \ 258111
            If (lScrFre_Tmp Mod 10) >= 5 Then
                lScrFre_Tmp = lScrFre_Tmp + 5
            End If
            lScrFre_Tmp = lScrFre_Tmp \ 10

            If (lScrFre_Tmp < 360) Or (lScrFre_Tmp > 3600) Then
                lScrFre_Tmp = 3400
            End If
            ' The Long is turned into its decimal text by implicit conversion, which Option Strict
            ' Off allows.
            strScrFreShowTmp = lScrFre_Tmp
        End If

        SaveDatToShowScrFre = strScrFreShowTmp
        Exit Function
errHandle:
        SaveDatToShowScrFre = ""
    End Function
    ''' <summary>
    ''' Reads bits 0–2 of byte 15 of the channel record and maps 0..7 back to the labels
    ''' ShowScrGrpToSaveDat accepts; on error it returns the label for 7.
    ''' </summary>
    Public Function SaveDatToShowScrGrp(ByVal iChArr As Integer) As String
        Dim iScrGrp As Integer
        Dim iAddrTmp As Integer
        Dim strScrGrp As String
        On Error GoTo errHandle

        iAddrTmp = giCHINFO_ADDR_START + (iChArr * 32) + 15
        iScrGrp = (gbytMcuFlash(iAddrTmp) And &H7)
        If iScrGrp = 0 Then
            strScrGrp = "1-2700"
        ElseIf iScrGrp = 1 Then
            strScrGrp = "2-2800"
        ElseIf iScrGrp = 2 Then
            strScrGrp = "3-2900"
        ElseIf iScrGrp = 3 Then
            strScrGrp = "4-3000"
        ElseIf iScrGrp = 4 Then
            strScrGrp = "5-3100"
        ElseIf iScrGrp = 5 Then
            strScrGrp = "6-3200"
        ElseIf iScrGrp = 6 Then
            strScrGrp = "7-3300"
        Else '7
            strScrGrp = "8-3400"
        End If

        SaveDatToShowScrGrp = strScrGrp
        Exit Function
errHandle:
        SaveDatToShowScrGrp = "8-3400"
    End Function
    '##########################################################################################################
    '##########################################################################################################
    Public Function ShowCtDegreeToSaveDat(ByVal iCtDegree As Integer, ByVal iChArr As Integer) As Boolean
        ' Stores a degree of 0..3 in bits 3–4 of the byte 15 that also holds the scrambling group.
        ' &HE7 clears only those two bits, and multiplying by 8 shifts the value into place.
        ' Example: degree 2 on &HFA gives &HE2 Or &H10 = &HF2. Values outside 0..3 store 0.
        Dim iAddrTmp As Integer
        On Error GoTo errHandle
        iAddrTmp = giCHINFO_ADDR_START + (iChArr * 32) + 15
        gbytMcuFlash(iAddrTmp) = gbytMcuFlash(iAddrTmp) And &HE7

        If (iCtDegree < 0) Or (iCtDegree > 3) Then
            iCtDegree = 0
        End If
        gbytMcuFlash(iAddrTmp) = gbytMcuFlash(iAddrTmp) Or (iCtDegree * 8)

        ShowCtDegreeToSaveDat = True

        Exit Function
errHandle:
        ShowCtDegreeToSaveDat = False
    End Function
    '##########################################################################################################
    '##########################################################################################################
    Public Function SaveDatToShowCtDegree(ByVal iChArr As Integer) As Integer
        ' The inverse is (byte And &H18) \ 8, which yields 0..3; for example &HF2 And &H18 = &H10,
        ' and \ 8 gives 2.
        Dim iAddrTmp As Integer
        On Error GoTo errHandle
        iAddrTmp = giCHINFO_ADDR_START + (iChArr * 32) + 15
        SaveDatToShowCtDegree = (gbytMcuFlash(iAddrTmp) And &H18) \ 8
        Exit Function
errHandle:
        SaveDatToShowCtDegree = 0
    End Function

    '*****************************************************************
    Public Function ShowCtdcsCodeToSaveDat(ByVal strCtdcsCode As String, ByVal iChArr As Integer) As Boolean
        ' Validates an 8-character hex CTDCS code and stores it encoded in bytes 3–7 of the
        ' channel's 16-byte record: byte 3 = &H5A marks a stored code and bytes 4–7 hold the four
        ' encoded bytes. Input is trimmed and upper-cased first. A wrong length shows message 1453
        ' unless the input is empty, and empty or invalid input clears bytes 3–7 to &HFF.
        Dim bFlgErr As Boolean
        Dim iCnt, iAddrTmp As Integer
        Dim bytTmp As Byte
        Dim strTmp, strTmpCtdcsCode As String
        Dim bytVal(3) As Integer
        On Error GoTo errHandle

        bFlgErr = False

        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)
        strCtdcsCode = UCase(Trim(strCtdcsCode))

        ' bFlgErr means "acceptable" here: it starts True and is cleared by a wrong length or by
        ' any character JudgeChar_0_9_A_F rejects.
        bFlgErr = True
        If (strCtdcsCode = "") Or (Len(strCtdcsCode) <> 8) Then
            bFlgErr = False
            If Len(strCtdcsCode) > 0 Then
                MsgBox(mstrSoftFace(1453), MsgBoxStyle.Critical, mstrSoftFace(70))
            End If
        Else '(strCtdcsCode <> "")
            strTmpCtdcsCode = ""
            For iCnt = 1 To 8
                strTmp = JudgeChar_0_9_A_F(Mid$(strCtdcsCode, iCnt, 1))
                strTmpCtdcsCode = strTmpCtdcsCode & strTmp
                If strTmp = "" Then bFlgErr = False

            Next iCnt
            strCtdcsCode = strTmpCtdcsCode
        End If
        If bFlgErr Then
            For iCnt = 0 To 3
                ' Each pair of hex characters becomes one byte, e.g. "5A" gives &H5A.
                bytVal(iCnt) = Val("&H" & Mid$(strCtdcsCode, (iCnt * 2) + 1, 2))
            Next iCnt
            ' Byte 0 is XORed with &HA6. Bytes 1–3 each subtract the encoded byte 0 and a per-byte
            ' offset, XOR with their key and keep the low eight bits; adding &H200 first keeps the
            ' difference non-negative. Example: code 00000000 gives byte 0 = &HA6 and byte 1 = ((0
            ' + 512 - 166 - 234) Xor &H1C) And &HFF = &H70 Xor &H1C = &H6C.
            bytVal(0) = bytVal(0) Xor &HA6
            bytVal(1) = ((bytVal(1) + &H200 - bytVal(0) - &HEA) Xor &H1C) And &HFF
            bytVal(2) = ((bytVal(2) + &H200 - bytVal(0) - &HA5) Xor &HC4) And &HFF
            bytVal(3) = ((bytVal(3) + &H200 - bytVal(0) - &H53) Xor &H5D) And &HFF

            gbytMcuFlash(iAddrTmp + 3) = &H5A
            gbytMcuFlash(iAddrTmp + 4) = bytVal(0)
            gbytMcuFlash(iAddrTmp + 5) = bytVal(1)
            gbytMcuFlash(iAddrTmp + 6) = bytVal(2)
            gbytMcuFlash(iAddrTmp + 7) = bytVal(3)

            '目前(20081014)只有通讯码对应位是EncDeg
            If (gbytMcuFlash(iAddrTmp + 4) And &H2) <> 0 Then
                ' Bit 1 of the encoded first byte is copied into bit 1 of record byte 15, set with
                ' Or &H2 or cleared with And &HFD, leaving the other bits unchanged.
                gbytMcuFlash(iAddrTmp + 15) = gbytMcuFlash(iAddrTmp + 15) Or &H2
            Else
                gbytMcuFlash(iAddrTmp + 15) = gbytMcuFlash(iAddrTmp + 15) And &HFD
            End If

            ' A CTDCS code and a special code cannot both be stored: storing one clears the other
            ' by calling its setter with "". That call only takes the clearing branch, so it never
            ' calls back here. gstrChInfo and the channel grid cell are then refreshed from the
            ' cleared bytes.
            ShowSpeCodeToSaveDat("", iChArr)
            gstrChInfo(iChArr, giSpeCodeColArr) = SaveDatToShowSpeCode(iChArr)
            frmChannel.dgvChInfo(giSpeCodeColArr, iChArr).Value = gstrChInfo(iChArr, giSpeCodeColArr)
        Else
            ' Clearing sets the marker and the four code bytes to &HFF; the flag bit in byte 15
            ' keeps its last value.
            For iCnt = 3 To 7
                gbytMcuFlash(iAddrTmp + iCnt) = &HFF
            Next iCnt
        End If

        ShowCtdcsCodeToSaveDat = True
        Exit Function
errHandle:
        ShowCtdcsCodeToSaveDat = False
    End Function
    ''' <summary>
    ''' Decodes bytes 4–7 back to eight hex digits when byte 3 is &amp;H5A; otherwise it returns "".
    ''' Byte 0 is XORed with &amp;HA6, and each other byte is XORed with its key, then the stored
    ''' byte 4 and the offset are added back and the result is masked to 8 bits. Continuing the
    ''' encoder example: &amp;H6C Xor &amp;H1C = &amp;H70, plus &amp;HA6 plus &amp;HEA gives 512,
    ''' and And &amp;HFF gives 0.
    ''' </summary>
    Public Function SaveDatToShowCtdcsCode(ByVal iChArr As Integer) As String
        Dim iAddrTmp, bytTmp, iCnt As Integer
        Dim strTmp, strTmpCtdcsCode As String

        Dim bytVal(15) As Byte
        Dim strVal(15) As String
        On Error GoTo errHandle

        strTmpCtdcsCode = ""
        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)
        If gbytMcuFlash(iAddrTmp + 3) = &H5A Then
            bytTmp = gbytMcuFlash(iAddrTmp + 4)
            bytVal(0) = bytTmp Xor &HA6
            bytVal(1) = ((gbytMcuFlash(iAddrTmp + 5) Xor &H1C) + bytTmp + &HEA) And &HFF
            bytVal(2) = ((gbytMcuFlash(iAddrTmp + 6) Xor &HC4) + bytTmp + &HA5) And &HFF
            bytVal(3) = ((gbytMcuFlash(iAddrTmp + 7) Xor &H5D) + bytTmp + &H53) And &HFF

            strVal(0) = "0"
            strVal(1) = "1"
            strVal(2) = "2"
            strVal(3) = "3"
            strVal(4) = "4"
            strVal(5) = "5"
            strVal(6) = "6"
            strVal(7) = "7"
            strVal(8) = "8"
            strVal(9) = "9"
            strVal(10) = "A"
            strVal(11) = "B"
            strVal(12) = "C"
            strVal(13) = "D"
            strVal(14) = "E"
            strVal(15) = "F"
            '-------
            strTmpCtdcsCode = ""
            ' Each byte becomes two characters through strVal, high nibble first, so four bytes
            ' give eight characters.
            For iCnt = 0 To 3
                bytTmp = (bytVal(iCnt) And &HF0) \ &H10
                strTmpCtdcsCode = strTmpCtdcsCode & strVal(bytTmp)

                bytTmp = (bytVal(iCnt) And &HF)
                strTmpCtdcsCode = strTmpCtdcsCode & strVal(bytTmp)
            Next iCnt

        End If

        SaveDatToShowCtdcsCode = strTmpCtdcsCode
        Exit Function
errHandle:
        SaveDatToShowCtdcsCode = ""
    End Function
    Public Function JudgeChar_0_9_A_F(ByVal strChar As String) As String
        Dim bFlgCtdcsCodeErr As Boolean
        Dim strTmpCtdcs_2 As String
        On Error GoTo errHandle


        bFlgCtdcsCodeErr = False
        strTmpCtdcs_2 = ""
        If (strChar = "0") Or (strChar = "1") Or (strChar = "2") Or (strChar = "3") _
            Or (strChar = "4") Or (strChar = "5") Or (strChar = "6") Or (strChar = "7") _
            Or (strChar = "8") Or (strChar = "9") Or (strChar = "A") Or (strChar = "B") _
            Or (strChar = "C") Or (strChar = "D") Or (strChar = "E") Or (strChar = "F") Then
            strTmpCtdcs_2 = strChar
        ElseIf (strChar = "O") Or (strChar = "o") Then
            strTmpCtdcs_2 = "0"
        ElseIf (strChar = "I") Or (strChar = "i") Then
            strTmpCtdcs_2 = "1"
        End If
        JudgeChar_0_9_A_F = strTmpCtdcs_2
        Exit Function
errHandle:
        JudgeChar_0_9_A_F = strTmpCtdcs_2
    End Function

    '##########################################################################################################
    ' ClrChWaveCode (iCh)
    '##########################################################################################################
    Public Function ClrChWaveCode(ByVal iChArr As Integer) As Boolean
        ' Fills a channel's wave area with &HFF. On LYCG003, channels 0–15 use 256-byte slots from
        ' giADDR_A_FIR_CTDCS_WAVE, and channels 128–143 use slots from giADDR_B_FIR_CTDCS_WAVE
        ' counted from 128; on other MCUs the slots are 512 bytes for channels 0–15 and 256–271.
        ' Example: LYCG003 channel 130 clears 256 bytes at B + 512. Any other channel leaves
        ' memory as it was and still returns True.
        Dim iCnt, iByteCnt, iAddrTmp As Integer
        On Error GoTo errHandle

        If gstrMcuSort = "LYCG003" Then
            If iChArr <= 15 Then
                iAddrTmp = giADDR_A_FIR_CTDCS_WAVE + (iChArr * 256)
                For iCnt = 0 To ((128 * 2) - 1)
                    gbytMcuFlash(iAddrTmp + iCnt) = &HFF
                Next iCnt
            End If

            If (iChArr >= 128) And (iChArr <= 143) Then
                iAddrTmp = giADDR_B_FIR_CTDCS_WAVE + ((iChArr - 128) * 256)
                For iCnt = 0 To ((128 * 2) - 1)
                    gbytMcuFlash(iAddrTmp + iCnt) = &HFF
                Next iCnt
            End If
        Else
            If iChArr <= 15 Then
                iAddrTmp = giADDR_A_FIR_CTDCS_WAVE + (iChArr * 512)
                For iCnt = 0 To ((256 * 2) - 1)
                    gbytMcuFlash(iAddrTmp + iCnt) = &HFF
                Next iCnt
            End If

            If (iChArr >= 256) And (iChArr <= 271) Then
                iAddrTmp = giADDR_B_FIR_CTDCS_WAVE + ((iChArr - 256) * 512)
                For iCnt = 0 To ((256 * 2) - 1)
                    gbytMcuFlash(iAddrTmp + iCnt) = &HFF
                Next iCnt
            End If
        End If
        ClrChWaveCode = True
        Exit Function
errHandle:
        ClrChWaveCode = False
    End Function

    '***********************************************************************
    Public Function ShowSpeCodeToSaveDat(ByVal strSpeCode As String, ByVal iChArr As Integer) As Boolean
        ' Validates a 4-character special code and stores it encoded in bytes 8–13 of the
        ' channel's 16-byte record, with byte 8 = &H5A as marker. Invalid or empty input sets
        ' bytes 8–13 to &HFF, and non-empty input of the wrong length also shows message 1454.
        Dim bFlgErr As Boolean
        Dim iCnt, iAddrTmp, iVal As Integer
        Dim strTmpEnc, strTmpDec As String
        Dim arrbytDataSrc(3) As Byte
        Dim arrbytDataDst() As Byte
        'Crc16 计算 2010-12-09
        Dim lngTmp As Long
        On Error GoTo errHandle


        bFlgErr = True
        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)
        strSpeCode = Trim(strSpeCode)

        If (strSpeCode = "") Or (Len(strSpeCode) <> 4) Then
            bFlgErr = False
            If Len(strSpeCode) > 0 Then
                MsgBox(mstrSoftFace(1454), MsgBoxStyle.Critical, mstrSoftFace(70))
            End If

        End If

        ' Every character must lie in &H20..&H7F; a single failing character marks the whole code
        ' invalid.
        For iCnt = 1 To Len(strSpeCode)
            iVal = Asc(Mid$(strSpeCode, iCnt, 1))
            If (iVal < &H20) Or (iVal >= &H80) Then
                bFlgErr = False
                Exit For
            End If
        Next iCnt

        For iCnt = 1 To Len(strSpeCode)
            iVal = Math.Abs(Asc(Mid$(strSpeCode, iCnt, 1)))
            If (iVal > &H100) Then
                bFlgErr = False
                Exit For
            End If
        Next iCnt

        ' Clearing covers the marker at byte 8 and the five encoded bytes after it.
        If bFlgErr = False Then
            For iCnt = 8 To 13
                gbytMcuFlash(iAddrTmp + iCnt) = &HFF
            Next iCnt
        Else

            '2010-12-09 start
            '对机器码进行CRC校验
            strTmpDec = HexFormat(gbytMcuFlash(iChArr * 32 + giCHINFO_ADDR_START + 0))
            strTmpEnc = HexFormat(gbytMcuFlash(iChArr * 32 + giCHINFO_ADDR_START + 1))
            strTmpDec = strTmpEnc & strTmpDec
            strTmpEnc = HexFormat(gbytMcuFlash(iChArr * 32 + giCHINFO_ADDR_START + 2))
            strTmpDec = strTmpEnc & strTmpDec
            strTmpEnc = HexFormat(gbytMcuFlash(iChArr * 32 + giCHINFO_ADDR_START + 3))
            strTmpDec = strTmpEnc & strTmpDec
            ' strTmpDec now holds the HexFormat texts of record bytes 3, 2, 1 and 0 in that order.
            ' CLng converts it, and the result is split low byte first into the four DatCrc16Chk
            ' input bytes; text CLng cannot convert goes to errHandle.
            lngTmp = CLng(strTmpDec)
            arrbytDataSrc(0) = lngTmp And &HFF&
            arrbytDataSrc(1) = (lngTmp >> 8) And &HFF&
            arrbytDataSrc(2) = (lngTmp >> 16) And &HFF&
            arrbytDataSrc(3) = (lngTmp >> 24) And &HFF&

            ' The two CRC result bytes, XORed together, seed the second key byte. The first key
            ' byte stays &H9A for the whole encoding and is reset to 0 afterwards, also on the
            ' error path.
            arrbytDataDst = DatCrc16Chk(arrbytDataSrc)
            arrgbytRdWrCodeKeyRandom(1) = arrbytDataDst(0) Xor arrbytDataDst(1)
            arrgbytRdWrCodeKeyRandom(0) = &H9A
            ' Tries successive key values until the RwCodeEnc output decodes back to the input and
            ' is exactly 10 characters (five bytes). The key is incremented after each attempt and
            ' wraps from &HFF to 0, so the stored encoding is the one made with the key before the
            ' last increment.
            Do
                strTmpEnc = RwCodeEnc(strSpeCode)
                strTmpDec = RwCodeDec(strTmpEnc)
                If (arrgbytRdWrCodeKeyRandom(1) >= &HFF) Then
                    arrgbytRdWrCodeKeyRandom(1) = 0
                Else
                    arrgbytRdWrCodeKeyRandom(1) = arrgbytRdWrCodeKeyRandom(1) + 1
                End If
            Loop Until (strSpeCode = strTmpDec) And (Len(strTmpEnc) = 10)
            '2010-12-09 end

            arrgbytRdWrCodeKeyRandom(0) = &H0
            gbytMcuFlash(iAddrTmp + 8) = &H5A

            ' The 10-character result is split into five two-digit hex bytes at offsets 9–13.
            For iCnt = 0 To 4
                gbytMcuFlash(iAddrTmp + 9 + iCnt) = Val("&H" & Mid$(strTmpEnc, 1 + (2 * iCnt), 2))
            Next iCnt

            ShowCtdcsCodeToSaveDat("", iChArr)
            gstrChInfo(iChArr, giCtdcsCodeColArr) = SaveDatToShowCtdcsCode(iChArr)
            frmChannel.dgvChInfo(giCtdcsCodeColArr, iChArr).Value = gstrChInfo(iChArr, giCtdcsCodeColArr)

        End If

        ShowSpeCodeToSaveDat = True
        Exit Function
errHandle:
        arrgbytRdWrCodeKeyRandom(0) = &H0
        ShowSpeCodeToSaveDat = False
    End Function
    ''' <summary>
    ''' Returns the stored special code when byte 8 is &amp;H5A: bytes 9–13 are turned into
    ''' HexFormat text and passed to RwCodeDec. Only a 4-character result is returned; anything
    ''' else, or an error, gives "".
    ''' </summary>
    Public Function SaveDatToShowSpeCode(ByVal iChArr As Integer) As String
        Dim iAddrTmp As Integer
        Dim strTmp2, strTmp1 As String
        On Error GoTo errHandle

        strTmp1 = ""
        iAddrTmp = giADDR_FIR_SCR_CTDCS_SPE + (iChArr * 16)
        If gbytMcuFlash(iAddrTmp + 8) = &H5A Then
            strTmp2 = HexFormat(gbytMcuFlash(iAddrTmp + 9))
            strTmp2 = strTmp2 & HexFormat(gbytMcuFlash(iAddrTmp + 10))
            strTmp2 = strTmp2 & HexFormat(gbytMcuFlash(iAddrTmp + 11))
            strTmp2 = strTmp2 & HexFormat(gbytMcuFlash(iAddrTmp + 12))
            strTmp2 = strTmp2 & HexFormat(gbytMcuFlash(iAddrTmp + 13))

            strTmp2 = RwCodeDec(strTmp2)

            If Len(strTmp2) = 4 Then strTmp1 = strTmp2
        End If
        SaveDatToShowSpeCode = strTmp1

        Exit Function
errHandle:
        arrgbytRdWrCodeKeyRandom(0) = &H0
        SaveDatToShowSpeCode = ""
    End Function

    '************************************************************************************
    '************************************************************************************
    Public Function RadioInfoSetWrTime() As Boolean
        ' Writes the current local time into the setmode block at +784 as 16 ASCII bytes
        ' "yyyy-MM-dd HH:mm" (the format's double dash becomes one space), then refreshes the
        ' display with RadioInfoShowWrTime. Nothing is written if the clock's year fails the
        ' check.
        Dim iAddr As Integer
        Dim strWrTime As String
        On Error GoTo errHandle

        ProgramOptMask_Inc()

        iAddr = giSETMOMDE_ADDR_START + 784
        strWrTime = Format(Now, "yyyy-MM-dd--HH-mm-ss")
        If CInt(Mid$(strWrTime, 1, 4)) >= 2010 Then
            ' Each digit is stored as Asc("0") plus its value, i.e. its ASCII code. The format
            ' fixes the positions in strWrTime: year 1–4, month 6–7, day 9–10, hour 13–14, minute
            ' 16–17, second 19–20.
            gbytMcuFlash(iAddr + 0) = Asc("0") + CByte(Mid$(strWrTime, 1, 1))
            gbytMcuFlash(iAddr + 1) = Asc("0") + CByte(Mid$(strWrTime, 2, 1))
            gbytMcuFlash(iAddr + 2) = Asc("0") + CByte(Mid$(strWrTime, 3, 1))
            gbytMcuFlash(iAddr + 3) = Asc("0") + CByte(Mid$(strWrTime, 4, 1))
            gbytMcuFlash(iAddr + 4) = Asc("-")
            gbytMcuFlash(iAddr + 5) = Asc("0") + CByte(Mid$(strWrTime, 6, 1))
            gbytMcuFlash(iAddr + 6) = Asc("0") + CByte(Mid$(strWrTime, 7, 1))
            gbytMcuFlash(iAddr + 7) = Asc("-")
            gbytMcuFlash(iAddr + 8) = Asc("0") + CByte(Mid$(strWrTime, 9, 1))
            gbytMcuFlash(iAddr + 9) = Asc("0") + CByte(Mid$(strWrTime, 10, 1))
            gbytMcuFlash(iAddr + 10) = Asc(" ")
            gbytMcuFlash(iAddr + 11) = Asc("0") + CByte(Mid$(strWrTime, 13, 1))
            gbytMcuFlash(iAddr + 12) = Asc("0") + CByte(Mid$(strWrTime, 14, 1))
            gbytMcuFlash(iAddr + 13) = Asc(":")
            gbytMcuFlash(iAddr + 14) = Asc("0") + CByte(Mid$(strWrTime, 16, 1))
            gbytMcuFlash(iAddr + 15) = Asc("0") + CByte(Mid$(strWrTime, 17, 1))

            'Start----2011-10-31 为了走私管理软件
            If (gi_RADIO_MODEL = 113) And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
                ' For model 113 with ID high nibble 1, a second, longer stamp
                ' "yyyy-MM-dd,HH:mm:ss", followed by ".01" and a weekday digit, goes to setmode
                ' +8160.
                iAddr = giSETMOMDE_ADDR_START + 8160
                gbytMcuFlash(iAddr + 0) = Asc("0") + CByte(Mid$(strWrTime, 1, 1))
                gbytMcuFlash(iAddr + 1) = Asc("0") + CByte(Mid$(strWrTime, 2, 1))
                gbytMcuFlash(iAddr + 2) = Asc("0") + CByte(Mid$(strWrTime, 3, 1))
                gbytMcuFlash(iAddr + 3) = Asc("0") + CByte(Mid$(strWrTime, 4, 1))
                gbytMcuFlash(iAddr + 4) = Asc("-")
                gbytMcuFlash(iAddr + 5) = Asc("0") + CByte(Mid$(strWrTime, 6, 1))
                gbytMcuFlash(iAddr + 6) = Asc("0") + CByte(Mid$(strWrTime, 7, 1))
                gbytMcuFlash(iAddr + 7) = Asc("-")
                gbytMcuFlash(iAddr + 8) = Asc("0") + CByte(Mid$(strWrTime, 9, 1))
                gbytMcuFlash(iAddr + 9) = Asc("0") + CByte(Mid$(strWrTime, 10, 1))
                gbytMcuFlash(iAddr + 10) = Asc(",")
                gbytMcuFlash(iAddr + 11) = Asc("0") + CByte(Mid$(strWrTime, 13, 1))
                gbytMcuFlash(iAddr + 12) = Asc("0") + CByte(Mid$(strWrTime, 14, 1))
                gbytMcuFlash(iAddr + 13) = Asc(":")
                gbytMcuFlash(iAddr + 14) = Asc("0") + CByte(Mid$(strWrTime, 16, 1))
                gbytMcuFlash(iAddr + 15) = Asc("0") + CByte(Mid$(strWrTime, 17, 1))
                gbytMcuFlash(iAddr + 16) = Asc(":")
                gbytMcuFlash(iAddr + 17) = Asc("0") + CByte(Mid$(strWrTime, 19, 1))
                gbytMcuFlash(iAddr + 18) = Asc("0") + CByte(Mid$(strWrTime, 20, 1))
                'End----2011-10-31 为了走私管理软件

                Dim bytHour, bytMinute, bytSecond As Byte
                ' Reads the just-written digits back as numbers and adds nine seconds, carrying
                ' into minutes and hours; for example 13:59:55 becomes 14:00:04. The shift is
                ' skipped only when hour ≥ 23, minute ≥ 59 and second ≥ 49 all hold.
                bytHour = ((gbytMcuFlash(iAddr + 11) - &H30) * 10) + (gbytMcuFlash(iAddr + 12) - &H30)
                bytMinute = ((gbytMcuFlash(iAddr + 14) - &H30) * 10) + (gbytMcuFlash(iAddr + 15) - &H30)
                bytSecond = ((gbytMcuFlash(iAddr + 17) - &H30) * 10) + (gbytMcuFlash(iAddr + 18) - &H30)
                If bytHour < 23 Or bytMinute < 59 Or bytSecond < 49 Then
                    bytSecond = bytSecond + 9
                    If bytSecond >= 60 Then
                        bytSecond = bytSecond - 60
                        bytMinute = bytMinute + 1
                        If bytMinute >= 60 Then
                            bytMinute = bytMinute - 60
                            bytHour = bytHour + 1
                        End If
                    End If

                    ' Writes the adjusted time back as two ASCII digits per field; the date part
                    ' stays as written.
                    gbytMcuFlash(iAddr + 11) = (bytHour \ 10) + &H30
                    gbytMcuFlash(iAddr + 12) = (bytHour Mod 10) + &H30
                    gbytMcuFlash(iAddr + 14) = (bytMinute \ 10) + &H30
                    gbytMcuFlash(iAddr + 15) = (bytMinute Mod 10) + &H30

                    gbytMcuFlash(iAddr + 17) = (bytSecond \ 10) + &H30
                    gbytMcuFlash(iAddr + 18) = (bytSecond Mod 10) + &H30
                End If

                'End----2011-10-31 为了走私管理软件
                gbytMcuFlash(iAddr + 19) = Asc(".")
                gbytMcuFlash(iAddr + 20) = Asc("0")
                gbytMcuFlash(iAddr + 21) = Asc("1")

                Dim tmpdays As Integer
                ' Weekday with vbSunday gives 1 for Sunday, so the stored digit runs from "0" for
                ' Sunday to "6" for Saturday.
                tmpdays = Weekday(Now, vbSunday)
                gbytMcuFlash(iAddr + 22) = Asc("0") + tmpdays - 1

                ' Byte 31 of the stamp area is set to &HFF; bytes 23–30 are not touched.
                gbytMcuFlash(iAddr + 31) = &HFF
            End If

            RadioInfoShowWrTime()
        End If

        ProgramOptMask_Dec()
        RadioInfoSetWrTime = True
        Exit Function
errHandle:
        ProgramOptMask_Dec()
        RadioInfoSetWrTime = False
    End Function
    ''' <summary>
    ''' Batch job behind the auto-generation button. It reads the radio's IAP and APP version bytes,
    ''' then visits each Config.def under a fixed root folder. For each folder whose INI matches the
    ''' APP bytes, it writes that folder's Blank file to the radio, reads the whole radio back,
    ''' saves the image as Blank, Blank_Eng (if present) and V10, and starts a helper program.
    ''' Progress lines get a three-digit sequence prefix and are selected as they are added.
    ''' </summary>
    Public Function AutoGenOp() As Boolean
        Dim bFlgSetMode, bFlgDatTemp, bFlgTmp As Boolean
        Dim iRc, iCntCh, iCount1 As Integer
        Dim strRootPath, strSubPath As String
        Dim strVersion1, strVersion2 As String
        Dim bytVer1(6), bytVer2(6) As Byte

        Dim strBlank_ModelName, strBlank_Eng_ModelName, strV10_ModelName, strSetComTimePath As String
        On Error GoTo errHandle

        ' The two option checkboxes are changed during the write and read cycle; these saved
        ' states are restored after each read-back, at the end and in errHandle.
        bFlgSetMode = frmRadioInfo.chkRadioInfo_0.Checked
        bFlgDatTemp = frmRadioInfo.chkRadioInfo_1.Checked

        frmRadioInfo.listboxRadioInfo_0.Items.Clear()
        iCntCh = 0

        '*************************************************
        '开始处理
        iRc = 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "开始处理, 请稍候...")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1

        '*************************************************
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "正在读取IAP/APP/ID并显示版本...")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1
        RwComShowStatus(mstrSoftFace(1126) & "......")
        ' A failed version read ends the job at once, returning the default False without
        ' restoring anything.
        If RdIapAppIdShowVer(3) = False Then
            RwComShowStatus(mstrSoftFace(1132) & mstrSoftFace(1130))

            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "读取IAP/APP/ID并显示版本: 失败!")
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
            iCntCh = iCntCh + 1
            Exit Function
        Else
            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "读取IAP/APP/ID并显示版本: 成功!")
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
            iCntCh = iCntCh + 1

            strVersion1 = "IAP="
            strVersion2 = "APP="
            ' bytVer1 and bytVer2 keep the seven IAP and APP version bytes; APP bytes 6, 1 and 0
            ' are later compared with Radio_Model, Radio_Id_High and Radio_Id_Low in each
            ' Config.def.
            For iCount1 = 0 To 6
                strVersion1 = strVersion1 & FormatString_Left(Hex(gbytRdIapIdVer(iCount1)), "0", 2) & " "
                bytVer1(iCount1) = gbytRdIapIdVer(iCount1)

                strVersion2 = strVersion2 & FormatString_Left(Hex(gbytRdAppIdVer(iCount1)), "0", 2) & " "
                bytVer2(iCount1) = gbytRdAppIdVer(iCount1)
            Next iCount1

            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & strVersion1)
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
            iCntCh = iCntCh + 1

            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & strVersion2)
            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
            iCntCh = iCntCh + 1
        End If

        '*************************************************
        strRootPath = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "主路径: " & strRootPath)
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1

        For Each foundFile As String In My.Computer.FileSystem.GetFiles(strRootPath, _
                                                                        FileIO.SearchOption.SearchAllSubDirectories, "Config.def")
            strSubPath = foundFile
            ' The Config.def directly in the root folder is skipped; only those in subfolders are
            ' tested.
            If strSubPath <> "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\Config.def" Then
                bFlgTmp = JudegPathModelIdStatus(bytVer2(6), bytVer2(1), bytVer2(0), strSubPath)
            Else
                bFlgTmp = False
            End If
            If bFlgTmp Then

                '*************************************************
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ":                                                     ")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ":                                                     ")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1

                '*************************************************
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "======================================================================================")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "正在处理: 第 " & CStr(iRc) & " 个, 请稍候...")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1
                iRc = iRc + 1
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "======================================================================================")
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1

                '*************************************************
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & foundFile)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1

                '*************************************************
                strBlank_ModelName = System.IO.Path.GetDirectoryName(strSubPath) & "\Blank_" & CStr(bytVer2(6)) & ".la" & CStr(bytVer2(6))
                strBlank_Eng_ModelName = System.IO.Path.GetDirectoryName(strSubPath) & "\Blank_" & CStr(bytVer2(6)) & "_Eng.la" & CStr(bytVer2(6))
                strV10_ModelName = System.IO.Path.GetDirectoryName(strSubPath) & "\V10_" & CStr(bytVer2(6)) & ".la" & CStr(bytVer2(6))

                strSetComTimePath = System.IO.Path.GetDirectoryName(strSubPath) & "\设置写频软件时间.exe"

                '*************************************************
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & strBlank_ModelName)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1

                '*************************************************
                If File.Exists(strBlank_Eng_ModelName) = True Then

                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & strBlank_Eng_ModelName)
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                    iCntCh = iCntCh + 1
                End If

                '*************************************************
                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & strV10_ModelName)
                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                iCntCh = iCntCh + 1

                '-------------------------
                '-------------------------
                '*************************************************
                If DpmrReadFileOp(strBlank_ModelName, True) = True Then

                    '*************************************************
                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "正在写入Blank_*文件,请稍候...")
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                    iCntCh = iCntCh + 1
                    ' The write uses the global gbWr_* selection: APP, setmode and channel data
                    ' on; adjustment, data template and POC config off. The checkboxes are cleared
                    ' to match during the write.
                    frmRadioInfo.chkRadioInfo_0.Checked = False
                    frmRadioInfo.chkRadioInfo_1.Checked = False
                    gbWr_4816_APP = True
                    gbWr_4816_ADJMODE = False
                    gbWr_4816_SETMODE = True
                    gbWr_4816_DATTEMP = False
                    gbWr_4816_CHINFO = True
                    gbRd_PocCfg = False
                    gbWr_PocCfg = False
                    If (RwComWriteFlash() = True) Then
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "写入Blank_*文件: 成功!")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                        iCntCh = iCntCh + 1

                        '*************************************************
                        DelayNms(5000, 1)
                        ' After a 5000 ms pause the radio is read back with the same area
                        ' selection through the gbRd_* flags, with both checkboxes set.
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "正在读取对讲机全部数据,请稍候...")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                        iCntCh = iCntCh + 1
                        frmRadioInfo.chkRadioInfo_0.Checked = True
                        frmRadioInfo.chkRadioInfo_1.Checked = True
                        gbRd_4816_APP = True
                        gbRd_4816_ADJMODE = False
                        gbRd_4816_SETMODE = True
                        gbRd_4816_DATTEMP = False
                        gbRd_4816_CHINFO = True
                        gbRd_PocCfg = False
                        gbWr_PocCfg = False
                        ' On a successful read-back, the image now in gbytMcuFlash is saved over
                        ' the Blank file, over the Blank_Eng file when one exists, and as the V10
                        ' file.
                        If (RwComReadFlash() = True) Then
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "读取对讲机全部数据: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                            iCntCh = iCntCh + 1

                            '*************************************************
                            DpmrSaveFileOp(gbytMcuFlash, strBlank_ModelName)
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "保存Blank文件: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                            iCntCh = iCntCh + 1
                            '*************************************************
                            If File.Exists(strBlank_Eng_ModelName) = True Then
                                DpmrSaveFileOp(gbytMcuFlash, strBlank_Eng_ModelName)

                                frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "保存Blank_Eng文件: 成功!")
                                frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                                iCntCh = iCntCh + 1
                            End If

                            '*************************************************
                            DpmrSaveFileOp(gbytMcuFlash, strV10_ModelName)
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "保存V10文件: 成功!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                            iCntCh = iCntCh + 1

                            frmRadioInfo.chkRadioInfo_0.Checked = bFlgSetMode
                            frmRadioInfo.chkRadioInfo_1.Checked = bFlgDatTemp

                            ' The helper program is started without waiting for it to finish.
                            System.Diagnostics.Process.Start(strSetComTimePath)
                        Else

                            '*************************************************
                            frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "读取对讲机全部数据: 失败!")
                            frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                            iCntCh = iCntCh + 1
                        End If
                    Else

                        '*************************************************
                        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "写入Blank_*文件: 失败!")
                        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                        iCntCh = iCntCh + 1
                    End If
                Else

                    '*************************************************
                    frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "读取硬盘中的文件:默认文件: 失败!")
                    frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
                    iCntCh = iCntCh + 1
                End If
            End If
        Next

        '*************************************************
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ":                                                     ")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ":                                                     ")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1

        '*************************************************
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "======================================================================================")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "恭喜! 已完成所有操作!")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "======================================================================================")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1

        '*************************************************
        frmRadioInfo.chkRadioInfo_0.Checked = bFlgSetMode
        frmRadioInfo.chkRadioInfo_1.Checked = bFlgDatTemp
        AutoGenOp = True
        Exit Function

errHandle:
        ' iCntCh keeps its value at the point of failure, so the error line lands right after the
        ' last logged line.
        frmRadioInfo.listboxRadioInfo_0.Items.Insert(iCntCh, FormatString_Left(CStr(iCntCh), "0", 3) & ": " & "出现未知错误!")
        frmRadioInfo.listboxRadioInfo_0.SelectedIndex = iCntCh
        iCntCh = iCntCh + 1
        frmRadioInfo.chkRadioInfo_0.Checked = bFlgSetMode
        frmRadioInfo.chkRadioInfo_1.Checked = bFlgDatTemp
        AutoGenOp = False
        Exit Function
    End Function

    ''' <summary>
    ''' ANSI profile-reading API from kernel32. It copies the value of lpKeyName in section
    ''' lpApplicationName, or lpDefault when the key is missing, into the caller's preallocated
    ''' string and returns the number of characters copied.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' True only when the INI file strSubPath has a Soft_Cfg section whose numeric keys
    ''' Radio_Model, Radio_Id_High and Radio_Id_Low equal the three bytes. Each key is read the same
    ''' way, and a missing key yields the default "Error" and fails. A value above 255 makes CByte
    ''' raise an error, which errHandle turns into False.
    ''' </summary>
    Public Function JudegPathModelIdStatus(ByVal bytModel As Byte, ByVal bytIdHigh As Byte, ByVal bytIdLow As Byte, _
                                           ByVal strSubPath As String) As Boolean
        Dim strRead, strKeyName As String
        Dim strApplicationName, strDefault, strReturnedString, strfilepath As String
        Dim nSize As Integer
        On Error GoTo errHandle

        '*************************************************
        strfilepath = strSubPath
        strReturnedString = Space$(256)
        strApplicationName = "Soft_Cfg"
        strKeyName = "Radio_Model"
        strDefault = "Error"
        nSize = GetPrivateProfileString(strApplicationName, strKeyName, strDefault, strReturnedString, Len(strReturnedString), strfilepath)
        ' The API writes a terminating NUL into the 256-space buffer, so the value is the text
        ' before the first Chr(0).
        strRead = Microsoft.VisualBasic.Left$(strReturnedString, InStr(strReturnedString, Chr(0)) - 1)

        '*************************************************
        If strRead = "Error" Or IsNumeric(strRead) = False Then
            JudegPathModelIdStatus = False
            Exit Function
        End If
        If bytModel <> CByte(strRead) Then
            JudegPathModelIdStatus = False
            Exit Function
        End If

        '*************************************************
        strfilepath = strSubPath
        strReturnedString = Space$(256)
        strApplicationName = "Soft_Cfg"
        strKeyName = "Radio_Id_High"
        strDefault = "Error"
        nSize = GetPrivateProfileString(strApplicationName, strKeyName, strDefault, strReturnedString, Len(strReturnedString), strfilepath)
        strRead = Microsoft.VisualBasic.Left$(strReturnedString, InStr(strReturnedString, Chr(0)) - 1)

        '*************************************************
        If strRead = "Error" Or IsNumeric(strRead) = False Then
            JudegPathModelIdStatus = False
            Exit Function
        End If
        If bytIdHigh <> CByte(strRead) Then
            JudegPathModelIdStatus = False
            Exit Function
        End If

        '*************************************************
        strfilepath = strSubPath
        strReturnedString = Space$(256)
        strApplicationName = "Soft_Cfg"
        strKeyName = "Radio_Id_Low"
        strDefault = "Error"
        nSize = GetPrivateProfileString(strApplicationName, strKeyName, strDefault, strReturnedString, Len(strReturnedString), strfilepath)
        strRead = Microsoft.VisualBasic.Left$(strReturnedString, InStr(strReturnedString, Chr(0)) - 1)

        '*************************************************
        If strRead = "Error" Or IsNumeric(strRead) = False Then
            JudegPathModelIdStatus = False
            Exit Function
        End If
        If bytIdLow <> CByte(strRead) Then
            JudegPathModelIdStatus = False
            Exit Function
        End If


        JudegPathModelIdStatus = True
        Exit Function
errHandle:
        JudegPathModelIdStatus = False
        Exit Function
    End Function

    '=============================================================================================================
    '    函数名称: String RadioInfoReadAlternateModelName(VoId)
    '    功能说明:　函数获取机型字符串信息
    '              RadioInfoReadAlternateModelName="" 表示操作失败, RadioInfoReadAlternateModelName<>"" 表示获取的机型名称
    '    参数说明:
    '    调用函数:
    '    日期说明: 2011.09.25-日        星期日
    '=============================================================================================================
    Public Function RadioInfoReadAlternateModelName() As String

        ' Reads an optional model name stored &H27F bytes below giAPP_ADDR_END. It is present only
        ' when the marker bytes &H5A &H6B are found there, and the text follows from offset 2,
        ' read up to 128 counts. Returns "" when the markers are absent.
        Dim strModelInfo As String
        Dim i As Integer

        strModelInfo = ""
        i = giAPP_ADDR_END - &H27F

        If (gbytMcuFlash(i + 0) = &H5A AndAlso gbytMcuFlash(i + 1) = &H6B) Then
            strModelInfo = DatToShowInfo(i + 2, 128)
        End If

        RadioInfoReadAlternateModelName = strModelInfo
    End Function

End Module
