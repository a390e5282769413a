' Writes the user's edits on the gateway configuration form straight into the shared gbytMcuFlash
' image, mostly one byte per control. The check box, combo box and text box handlers each read the
' sending control's integer Tag and use it to pick the target byte, so Tag values, Case labels and
' Handles lists must stay in step. Tags below 1000 address bytes after giCONFIG_FIR_ADDR, the 1000
' series bytes after giIIC_FLASHADDR_START, and the 2000 series a similar layout 512 bytes further
' on. The 9000 series fills a checksummed function-key block whose start depends on
' gstrMcuFlashVolumeSort, and all three handlers do nothing while giPcProgramOptMask is nonzero.
Partial Public Class frmGwConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check box stores 1 when checked and, for most tags, 0 when cleared. Tag 1011 writes no
    ''' byte; it only shows or hides the extra function-key controls.
    ''' </summary>
    Private Sub chkGwConfig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGwConfig_3.CheckedChanged, chkGwConfig_5.CheckedChanged, chkGwConfig_6.CheckedChanged, chkGwConfig_7.CheckedChanged, chkGwConfig_0.CheckedChanged, chkGwConfig_1.CheckedChanged, chkGwConfig_2.CheckedChanged, chkGwConfig_4.CheckedChanged, chkGwConfig_1000.CheckedChanged, chkGwConfig_1001.CheckedChanged, chkGwConfig_1002.CheckedChanged, chkGwConfig_1003.CheckedChanged, chkGwConfig_1004.CheckedChanged, chkGwConfig_1005.CheckedChanged, chkGwConfig_1006.CheckedChanged, chkGwConfig_1007.CheckedChanged, chkGwConfig_1008.CheckedChanged, chkGwConfig_1009.CheckedChanged, chkGwConfig_1010.CheckedChanged, chkGwConfig_1011.CheckedChanged, chkGwConfig_2000.CheckedChanged, chkGwConfig_2001.CheckedChanged, chkGwConfig_2002.CheckedChanged, chkGwConfig_2003.CheckedChanged, chkGwConfig_2004.CheckedChanged, chkGwConfig_2005.CheckedChanged, chkGwConfig_2006.CheckedChanged
        ' While giPcProgramOptMask is nonzero, check box changes leave the image untouched. A Tag
        ' that matches no Case below also falls through without writing anything.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' A Tag left as Nothing converts to 0 and so acts like Tag 0. A non-numeric string Tag
        ' makes the conversion throw before any byte is written.
        Select Case CType(CType(sender, System.Windows.Forms.CheckBox).Tag, Integer)
            Case 0 'VOX
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    ' In this first block the offset has no arithmetic link to the Tag. For
                    ' example, Tag 0 writes giCONFIG_FIR_ADDR + 25, Tag 1 writes + 50 and Tag 7
                    ' writes + 115, so this Select is the only place the mapping lives.
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 25) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 25) = 0
                End If
            Case 1 '±Á¶Ï
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 50) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 50) = 0
                End If
            Case 2 '2022
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 52) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 52) = 0
                End If
            Case 3 '×¨Ó÷¼Ó³µ
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 26) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 26) = 0
                End If
            Case 4 '2025 (ÎÞÐ§)
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 49) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 49) = 90
                End If
            Case 5 'Ö÷¶¯½Ó¹Ò
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 23) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 23) = 0
                End If
            Case 6 'ÒÆ¶¯ÊÖ×ö
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 24) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 24) = 0
                End If
            Case 7 '¶Î½Ó¾à
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 115) = 1
                Else
                    gbytMcuFlash(giCONFIG_FIR_ADDR + 115) = 0
                End If

                '///////////////////////////////////////////////////////////////////////////////////////
                '[GW230-UHF]Gw-Config
            Case 1000 'LED¹ØÖ¹
                ' From here the flags are relative to giIIC_FLASHADDR_START. For example, checking
                ' Tag 1000 sets byte giIIC_FLASHADDR_START + 3 to 1.
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 3) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 3) = 0
                End If
            Case 1001 '°´¼ü²»Ïì
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 1) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 1) = 0
                End If
            Case 1002 '±ê×¼Ä£Ê½
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 7) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 7) = 0
                End If
            Case 1003 'ÎÞ¿ÚÌô³É»ý
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 12) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 12) = 0
                End If
            Case 1004 '¾ÉDM´¦Àí
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 10) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 10) = 0
                End If
            Case 1005 '¿ì½Ó¹Ò
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 9) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 9) = 0
                End If
            Case 1006 '°´¼üÒô
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 15) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 15) = 0
                End If
            Case 1007 '·¢³àÒôËø
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 16) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 16) = 0
                End If
            Case 1008 '×Ô¶¯¹ØÉÏ»ú
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 21) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 21) = 0
                End If
            Case 1009 'Ë«ÖÐÐÄ
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 25) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 25) = 0
                End If
            Case 1010 '·Ç±ê»ú
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 29) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 29) = 0
                End If

            Case 1011
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    ' The dialog opens only when gstrInputCode does not already hold one of the
                    ' four accepted values. After one is accepted, later checks skip the prompt
                    ' for as long as gstrInputCode keeps that value.
                    If (gstrInputCode <> "2900") And (gstrInputCode <> "renrorel") And (gstrInputCode <> "zalnetix") And (gstrInputCode <> "ZALNETIX") Then
                        frmInputCode.ShowDialog()
                    End If
                    ' gstrInputCode is tested again after ShowDialog returns. If it still matches
                    ' none of the values, the box stays checked but the extra group boxes and
                    ' check box stay hidden.
                    If (gstrInputCode = "2900") Or (gstrInputCode = "renrorel") Or (gstrInputCode = "zalnetix") Or (gstrInputCode = "ZALNETIX") Then
                        grbGwCfg_90.Visible = True
                        grbGwCfg_91.Visible = True
                        chkGwConfig_9000.Visible = True

                        ' The caption of the revealed check box comes from entry 662 of
                        ' mstrSoftFace.
                        chkGwConfig_9000.Text = mstrSoftFace(662)
                    End If
                Else
                    ' Unchecking only hides the controls. gstrInputCode and any bytes already set
                    ' through the revealed combo boxes are left unchanged.
                    grbGwCfg_90.Visible = False
                    grbGwCfg_91.Visible = False
                    chkGwConfig_9000.Visible = False
                End If

                '[GW230-UHF]RX-Config
            Case 2000 'LED¹ØÖ¹
                ' The RX-side flags mostly reuse the 1000-series offsets shifted by 512, so Tag
                ' 2000 writes giIIC_FLASHADDR_START + 515 where Tag 1000 writes + 3. Tag 2006 is
                ' an exception: it uses + 512 + 13, while Tag 1006 uses + 15.
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 3) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 3) = 0
                End If
            Case 2001 '°´¼ü²»Ïì
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 1) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 1) = 0
                End If
            Case 2002 '±ê×¼Ä£Ê½
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 7) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 7) = 0
                End If
            Case 2003 'ÎÞ¿ÚÌô³É»ý
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 12) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 12) = 0
                End If
            Case 2004 '¾ÉDM´¦Àí
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 10) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 10) = 0
                End If
            Case 2005  '¿ì½Ó¹Ò
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 9) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 9) = 0
                End If
            Case 2006 '°´¼üÒô
                If CType(sender, System.Windows.Forms.CheckBox).Checked Then
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 13) = 1
                Else
                    gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 13) = 0
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Each combo box stores its SelectedIndex as the byte value. A few tags adjust the index
    ''' first, and the 9000 series also recomputes a checksum after each write.
    ''' </summary>
    Private Sub cboGwConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGwConfig_1.SelectedIndexChanged, cboGwConfig_7.SelectedIndexChanged, cboGwConfig_5.SelectedIndexChanged, cboGwConfig_0.SelectedIndexChanged, cboGwConfig_8.SelectedIndexChanged, cboGwConfig_1000.SelectedIndexChanged, cboGwConfig_1001.SelectedIndexChanged, cboGwConfig_1002.SelectedIndexChanged, cboGwConfig_1003.SelectedIndexChanged, cboGwConfig_1004.SelectedIndexChanged, cboGwConfig_1005.SelectedIndexChanged, cboGwConfig_1006.SelectedIndexChanged, cboGwConfig_1007.SelectedIndexChanged, cboGwConfig_1008.SelectedIndexChanged, cboGwConfig_1009.SelectedIndexChanged, cboGwConfig_1010.SelectedIndexChanged, cboGwConfig_1011.SelectedIndexChanged, cboGwConfig_1012.SelectedIndexChanged, cboGwConfig_1013.SelectedIndexChanged, cboGwConfig_2001.SelectedIndexChanged, cboGwConfig_2003.SelectedIndexChanged, cboGwConfig_2004.SelectedIndexChanged, cboGwConfig_2006.SelectedIndexChanged, cboGwConfig_2008.SelectedIndexChanged, cboGwConfig_2009.SelectedIndexChanged, cboGwConfig_2010.SelectedIndexChanged, cboGwConfig_9000.SelectedIndexChanged, cboGwConfig_9001.SelectedIndexChanged, cboGwConfig_9002.SelectedIndexChanged, cboGwConfig_9003.SelectedIndexChanged, cboGwConfig_9004.SelectedIndexChanged, cboGwConfig_9005.SelectedIndexChanged, cboGwConfig_9006.SelectedIndexChanged, cboGwConfig_9007.SelectedIndexChanged, cboGwConfig_9008.SelectedIndexChanged, cboGwConfig_9009.SelectedIndexChanged, cboGwConfig_9010.SelectedIndexChanged, cboGwConfig_9011.SelectedIndexChanged, cboGwConfig_9012.SelectedIndexChanged, cboGwConfig_9013.SelectedIndexChanged, cboGwConfig_9016.SelectedIndexChanged, cboGwConfig_9017.SelectedIndexChanged, cboGwConfig_9018.SelectedIndexChanged, cboGwConfig_9019.SelectedIndexChanged, cboGwConfig_9020.SelectedIndexChanged, cboGwConfig_9021.SelectedIndexChanged, cboGwConfig_9024.SelectedIndexChanged, cboGwConfig_9025.SelectedIndexChanged, cboGwConfig_9026.SelectedIndexChanged, cboGwConfig_9027.SelectedIndexChanged, cboGwConfig_9028.SelectedIndexChanged, cboGwConfig_9029.SelectedIndexChanged, cboGwConfig_9030.SelectedIndexChanged, cboGwConfig_9031.SelectedIndexChanged, cboGwConfig_9032.SelectedIndexChanged, cboGwConfig_9033.SelectedIndexChanged, cboGwConfig_9034.SelectedIndexChanged, cboGwConfig_9035.SelectedIndexChanged, cboGwConfig_9036.SelectedIndexChanged, cboGwConfig_9037.SelectedIndexChanged
        ' iTmp1 accumulates the checksum and i walks the bytes being summed.
        Dim iTmp1, i As Integer
        Dim iAdd As Integer

        If giPcProgramOptMask <> 0 Then Exit Sub

        ' iAdd is the start of the function-key block, measured from giIIC_FLASHADDR_START. It
        ' depends on the MCU flash sort, and any sort not named below keeps &H80.
        iAdd = &H80
        If gstrMcuFlashVolumeSort = "STM32F072RBT6_128K_0" Then iAdd = &H880

        ' Later assignments win. These two sorts set &H80, the same as the default, and the
        ' HR8P506 sort moves the block to &H250.
        If (gstrMcuFlashVolumeSort = "STM32F030R8T6_64K_0") Or (gstrMcuFlashVolumeSort = "STM32F030C8T6_64K_0") Then iAdd = &H80
        If (gstrMcuFlashVolumeSort = "HR8P506_36K_0") Then iAdd = &H250


        Select Case CType(CType(sender, System.Windows.Forms.ComboBox).Tag, Integer)
            Case 0
                ' The index is written unchanged, so the item order in each combo box is the
                ' stored encoding. Reordering the items changes what lands in flash.
                gbytMcuFlash(giCONFIG_FIR_ADDR + 59) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1
                gbytMcuFlash(giCONFIG_FIR_ADDR + 51) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 5
                gbytMcuFlash(giCONFIG_FIR_ADDR + 96) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 7
                gbytMcuFlash(giCONFIG_FIR_ADDR + 82) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 8 '²¨ÌØÂÊ
                ' The index is stored first and may then be overwritten. When byte + 11 is 0, any
                ' nonzero choice is forced to 3: picking index 1 stores 3, while index 0 stays 0.
                ' The combo box itself still shows index 1.
                gbytMcuFlash(giCONFIG_FIR_ADDR + 144) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                If gbytMcuFlash(giCONFIG_FIR_ADDR + 11) = 0 Then
                    If gbytMcuFlash(giCONFIG_FIR_ADDR + 144) <> 0 Then gbytMcuFlash(giCONFIG_FIR_ADDR + 144) = 3
                End If
                '---[GW230-UHF]Gw-Config---------------------------------
            Case 1000 '--[0001-0013]Êý¾ÝÇøÓò
                ' The 1000-series offsets after giIIC_FLASHADDR_START are scattered, for example
                ' Tag 1000 to + 20 and Tag 1003 to + 0. As with the check boxes, the mapping
                ' exists only in these Case lines.
                gbytMcuFlash(giIIC_FLASHADDR_START + 20) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1001
                gbytMcuFlash(giIIC_FLASHADDR_START + 11) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1002
                gbytMcuFlash(giIIC_FLASHADDR_START + 16) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                '1003ÎÞ¿ÚÌôÏÞ³É»ý
            Case 1003
                gbytMcuFlash(giIIC_FLASHADDR_START + 0) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1004 'ÒôÐÐÑùÊ½
                gbytMcuFlash(giIIC_FLASHADDR_START + 2) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1005 '½»Á÷¼ì²âÃÅÏÞ
                gbytMcuFlash(giIIC_FLASHADDR_START + 4) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1006  '¿ç¿É×öÏß¿éÊýÁ¿
                ' The stored value is the index plus 5, so index 0 stores 5 and index 3 stores 8.
                ' An index of -1, meaning no selection, makes CByte throw an OverflowException.
                gbytMcuFlash(giIIC_FLASHADDR_START + 5) = CByte(CType(sender, System.Windows.Forms.ComboBox).SelectedIndex) + 5
            Case 1007 '¶Ì°´¶þ´Îµ÷ÓÃ
                gbytMcuFlash(giIIC_FLASHADDR_START + 6) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1008 '½»Á÷¼ì²â¸ßµÍµçÆ½
                gbytMcuFlash(giIIC_FLASHADDR_START + 8) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1009 '2-tone ÒôÆµÊä³öÑÓÊ±
                gbytMcuFlash(giIIC_FLASHADDR_START + 14) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1010 '¶ÌÒôÆµ
                gbytMcuFlash(giIIC_FLASHADDR_START + 17) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1011 '³¤ÒôÆµ
                gbytMcuFlash(giIIC_FLASHADDR_START + 18) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1012 '½»Á÷¼ì²â¸ßµÍµçÆ½
                gbytMcuFlash(giIIC_FLASHADDR_START + 19) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 1013 '³ý2-tone ÌØÊâÓÃ»§ÐÅÏ¢Ò»£¬ÆäËû¿É·´¿âÐÞ¸Ä
                gbytMcuFlash(giIIC_FLASHADDR_START + 32) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                '---[GW230-UHF]RX-Config--------------------------------
            Case 2001 '--[0000-0013]Êý¾ÝÇøÓò
                ' The RX-side combo values follow the same pattern at giIIC_FLASHADDR_START + 512.
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 11) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 2003 'ÒôÏì3-tone½ÓÊÕ
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 0) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 2004 'ÒôÏì3-tone°´¼ü
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 2) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 2006 '¿ç¿É×öÏß¿éÊýÁ¿
                ' The same plus-5 encoding as Tag 1006 applies here, at the RX offset.
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 5) = CByte(CType(sender, System.Windows.Forms.ComboBox).SelectedIndex) + 5
            Case 2008 '½»Á÷¼ì²â¸ßµÍµçÆ½
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 8) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 2009 '2-tone ÒôÆµÊä³öÑÓÊ±
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 14) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 2010 '3-tone ÌØÊâ±àÂëÒôÆµ
                gbytMcuFlash(giIIC_FLASHADDR_START + 512 + 16) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex

                '¹¦ÄÜ¼üË÷Òýfor GW-230-SHAM
            Case 9000 To 9013
                ' The Tag minus 9000 is the byte's offset inside the block. For example, Tag 9005
                ' with iAdd = &H80 writes giIIC_FLASHADDR_START + &H80 + 5.
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + (CType(CType(sender, System.Windows.Forms.ComboBox).Tag, Integer) - 9000)) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                ' The group checksum is a fixed seed plus the sum of block bytes 0 to 13, stored
                ' high byte first in bytes 14 and 15. If all fourteen bytes are 0, the sum is
                ' &H5AAD, so byte 14 gets &H5A and byte 15 gets &HAD. If only byte 5 is 3, the sum
                ' is &H5AB0, giving &H5A and &HB0.
                iTmp1 = &H5AAD
                ' The whole group is summed again on every change, so bytes set elsewhere are
                ' included. The worst case, 14 × 255 = 3570, gives &H5AAD + &HDF2 = &H689F, so the
                ' high byte always fits in one byte.
                For i = 0 To 13
                    iTmp1 = iTmp1 + gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + i)
                Next i
                ' Integer division by &H100 gives the high byte and Mod &H100 gives the low byte.
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 14) = iTmp1 \ &H100
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 15) = iTmp1 Mod &H100
            ' No combo box with Tag 9014 or 9015 is handled, because those block offsets hold the
            ' first group's checksum. The second group starts at offset 16.
            Case 9016 To 9021
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + (CType(CType(sender, System.Windows.Forms.ComboBox).Tag, Integer) - 9000)) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                iTmp1 = &H5AAD
                ' The second group covers block bytes 16 to 21, with the same seed and byte order,
                ' and its checksum goes in bytes 22 and 23.
                For i = 16 To 21
                    iTmp1 = iTmp1 + gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + i)
                Next i
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 22) = iTmp1 \ &H100
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 23) = iTmp1 Mod &H100
            ' Tags 9022 and 9023 are likewise absent, since they would land on the second group's
            ' checksum bytes.
            Case 9024 To 9037
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + (CType(CType(sender, System.Windows.Forms.ComboBox).Tag, Integer) - 9000)) = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
                iTmp1 = &H5AAD
                ' The third group covers bytes 24 to 37, with its checksum in bytes 38 and 39. The
                ' block therefore spans 40 bytes from iAdd, and each group's checksum depends only
                ' on its own bytes.
                For i = 24 To 37
                    iTmp1 = iTmp1 + gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + i)
                Next i
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 38) = iTmp1 \ &H100
                gbytMcuFlash(giIIC_FLASHADDR_START + iAdd + 39) = iTmp1 Mod &H100
        End Select

    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub txtGwConfig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGwConfig_0.TextChanged, txtGwConfig_1.TextChanged, txtGwConfig_1000.TextChanged, txtGwConfig_1001.TextChanged
        ' The same giPcProgramOptMask guard applies here: text changes made while the mask is
        ' nonzero are not passed on.
        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CType(CType(sender, System.Windows.Forms.TextBox).Tag, Integer)
            Case 0
                ' Tags 0 and 1000 do identical work. Each passes its text and the address
                ' giEMBEDINFO_FIR_ADDR + 192 to GwConfig_ShowToCode, then calls
                ' GwConfig_CodeToShow(1).
                GwConfig_ShowToCode(txtGwConfig_0.Text, giEMBEDINFO_FIR_ADDR + 192)
                ' TextChanged fires on every edit, so each keystroke both writes the field and
                ' calls GwConfig_CodeToShow with that field's index.
                GwConfig_CodeToShow(1)
            Case 1
                ' Tags 1 and 1001 use the address 32 bytes further on, giEMBEDINFO_FIR_ADDR + 224,
                ' and index 2.
                GwConfig_ShowToCode(txtGwConfig_1.Text, giEMBEDINFO_FIR_ADDR + 224)
                GwConfig_CodeToShow(2)
                '[GW230-UHF]Gw-Config
            Case 1000
                ' The 1000-series text box mirrors Tag 0, targeting the same address and the same
                ' index.
                GwConfig_ShowToCode(txtGwConfig_1000.Text, giEMBEDINFO_FIR_ADDR + 192)
                GwConfig_CodeToShow(1)
            Case 1001
                ' The 1001 text box mirrors Tag 1 in the same way.
                GwConfig_ShowToCode(txtGwConfig_1001.Text, giEMBEDINFO_FIR_ADDR + 224)
                GwConfig_CodeToShow(2)

        End Select
    End Sub

End Class
