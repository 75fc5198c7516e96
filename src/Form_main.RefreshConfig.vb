' Packs the whole device configuration, taken from the form's controls and its per-item setting
' arrays, into the shared Config image and ends it with an XOR checksum at index 8192.
' refresh_config first clears indices 0–4095 and fills 4096–8192 with IN_7_8_GROUP_W. It then
' writes the lower area as a map of fixed addresses: texts with a separator, zero-terminated names
' and strings, eight-flag bit masks, and 16-bit values split into high and low bytes. From 4100
' upward it appends 4-byte records, each holding a 16-bit identifier and two data bytes. While
' packing, it replaces invalid codes in the controls and arrays after a message-box warning, so
' the form state changes too. An exception shows its message and ends the method before the
' checksum is written.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads form controls and the *_cfg arrays, and
    ''' writes into Config and back into the fields it corrects. The checksum at 8192 covers the
    ''' image only as it stands when the method finishes, so any later write to Config leaves it
    ''' stale.
    ''' </summary>
    Private Sub refresh_config()
        ' j, k and ind are reused throughout, as loop counters and as accumulators for packed
        ' bytes. Each block resets the one it uses before building its value. i is also read after
        ' its loops end, as a string length. adr is the write position in the record area from
        ' 4100 upward.
        Dim j, ind, i, k, adr As Integer
        ' XOR accumulator for the final checksum; as a Byte it holds exactly one image byte's
        ' worth of bits.
        Dim crc As Byte
        Dim tmp_str As String
        ' The whole build runs inside one Try. Non-numeric text passed to CInt, a non-hex digit
        ' passed to CByte("&H..."), or an index outside an array all jump to the Catch. Bytes
        ' written up to that point stay in Config; the later ones and the checksum are not
        ' written.
        Try
            ' Clears 0 through 4096. Any byte that no later step writes stays 0, and several
            ' blocks rely on that: a blank optional PIN leaves its four bytes at 0, and a short
            ' text keeps zeros after its terminator.
            For i = 0 To 4096
                Config(i) = &H0
            Next
            ' Fills 4096 through 8192 with IN_7_8_GROUP_W. Index 4096 is written by both loops and
            ' this one wins until it is set again below. The checksum slot 8192 is filled too and
            ' overwritten at the end. Bytes of the record area past the last appended record keep
            ' this filler.
            For i = 4096 To 8192
                Config(i) = IN_7_8_GROUP_W
            Next
            ' Fixed bytes set whatever the controls say; max_adc is used here directly as an
            ' address.
            Config(max_adc) = 18
            Config(4094) = 52
            Config(4093) = OWNER_3_4_GROUP_W
            Config(FLASH_VALIDITY_ADDRESS_START) = 120
            ' The four bytes just below the first record at 4100 are preset to 0, 0,
            ' IN_7_8_GROUP_W, IN_7_8_GROUP_W.
            Config(4096) = 0
            Config(4097) = 0
            Config(4098) = IN_7_8_GROUP_W
            Config(4099) = IN_7_8_GROUP_W
            ' Option byte built from two checkboxes: the tamper box adds 4 and the summer-time box
            ' adds 2, so both checked gives 6. Bit 0 is not set here.
            j = 0
            If CheckBox_tamper.Checked = True Then j = j + 4
            If CheckBox_timezone_summer.Checked = True Then j = j + 2 'лето
            Config(EXTRA_CONFIG_ADDRESS_START) = j
            ' Time-zone byte from the list position. Positions up to IButton_max count down in
            ' steps of 4 towards the entry at IButton_max, which gives 0; for example IButton_max
            ' − 2 gives 8. Positions after it wrap below 256: one step past gives 256 − 4 = 252,
            ' the two's-complement byte of −4. SelectedIndex −1 (nothing selected) falls in the
            ' first branch.
            j = ComboBox_timezone.SelectedIndex
            If j <= IButton_max Then
                j = (IButton_max - j) * 4
            Else
                j = (256 - (j - IButton_max) * 4)
            End If
            Config(TIMEZONE_ADDRESS_START) = j
            ' Status texts for four extension boards with eight inputs each. Every input owns two
            ' consecutive 16-byte slots: slot 2*(j+ind*8) holds vxod_ok and the next slot holds
            ' vxod_no. Example: board 1, input 2 → slots 20 and 21, that is offsets 320 and 336
            ' from EXT_TEXT_ADDRESS_START.
            For ind = 0 To 3
                For j = 0 To 7
                    ' Characters are stored as their Asc codes. When a VB For loop ends, its
                    ' counter is one past the upper bound, so i equals the string length here. The
                    ' separator therefore lands right after the last character. An empty text
                    ' leaves i at 0 and writes just the separator and the 0.
                    For i = 0 To ext_vxod_cfg(ind, j).vxod_ok.Length - 1
                        Config(EXT_TEXT_ADDRESS_START + 2 * (j + ind * 8) * 16 + i) = Asc(Mid(ext_vxod_cfg(ind, j).vxod_ok, i + 1, 1))
                    Next
                    ' The separator devision followed by a 0 closes the text, so a 16-byte slot
                    ' holds at most 14 characters before spilling into the next slot.
                    Config(EXT_TEXT_ADDRESS_START + 2 * (j + ind * 8) * 16 + i) = devision
                    i = i + 1
                    Config(EXT_TEXT_ADDRESS_START + 2 * (j + ind * 8) * 16 + i) = 0
                    ' The vxod_no text uses the odd slot, 16 bytes after the ok text, and is
                    ' closed the same way.
                    For i = 0 To ext_vxod_cfg(ind, j).vxod_no.Length - 1
                        Config(EXT_TEXT_ADDRESS_START + (2 * (j + ind * 8) + 1) * 16 + i) = Asc(Mid(ext_vxod_cfg(ind, j).vxod_no, i + 1, 1))
                    Next
                    Config(EXT_TEXT_ADDRESS_START + (2 * (j + ind * 8) + 1) * 16 + i) = devision
                    i = i + 1
                    Config(EXT_TEXT_ADDRESS_START + (2 * (j + ind * 8) + 1) * 16 + i) = 0
                Next
            Next

            ' Main inputs 0–7 use 32-byte slots: the ok text at 64*j and the no text at 64*j + 32.
            ' Example: input 3 → 192 and 224. Only the first 16 bytes of each slot belong to these
            ' texts, because the next loop writes into the upper half.
            For j = 0 To 7
                For i = 0 To vxod_cfg(j).vxod_ok.Length - 1
                    Config(2 * j * 32 + i) = Asc(Mid(vxod_cfg(j).vxod_ok, i + 1, 1))
                Next
                Config(2 * j * 32 + i) = devision
                i = i + 1
                Config(2 * j * 32 + i) = 0
                For i = 0 To vxod_cfg(j).vxod_no.Length - 1
                    Config((2 * j + 1) * 32 + i) = Asc(Mid(vxod_cfg(j).vxod_no, i + 1, 1))
                Next
                Config((2 * j + 1) * 32 + i) = devision
                i = i + 1
                Config((2 * j + 1) * 32 + i) = 0
            Next

            ' Ext0 input texts go into bytes 16–31 of the same slots, e.g. input 3 → 208 and 240.
            ' This loop runs after the main-input loop, so where an overlong main text reaches
            ' offset 16 the ext0 text overwrites it.
            For j = 0 To 7
                For i = 0 To ext0_vxod_cfg(j).vxod_ok.Length - 1
                    Config(2 * j * 32 + i + 16) = Asc(Mid(ext0_vxod_cfg(j).vxod_ok, i + 1, 1))
                Next
                Config(2 * j * 32 + i + 16) = devision
                i = i + 1
                Config(2 * j * 32 + i + 16) = 0
                For i = 0 To ext0_vxod_cfg(j).vxod_no.Length - 1
                    Config((2 * j + 1) * 32 + i + 16) = Asc(Mid(ext0_vxod_cfg(j).vxod_no, i + 1, 1))
                Next
                Config((2 * j + 1) * 32 + i + 16) = devision
                i = i + 1
                Config((2 * j + 1) * 32 + i + 16) = 0
            Next

            ' Fixed labels written in the same text format (characters, devision, 0) into slots 32
            ' bytes apart at 896, 928, 960 and 992.
            tmp_str = "T-KB1 TREVOGA"
            For i = 0 To tmp_str.Length - 1 'TEMPERATURA KURITELNOI KAMERI 1
                Config(896 + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(896 + i) = devision
            i = i + 1
            Config(896 + i) = 0
            tmp_str = "T-KB1 NORMA"
            For i = 0 To tmp_str.Length - 1 'TEMPERATURA KURITELNOI KAMERI 1
                Config(928 + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(928 + i) = devision
            i = i + 1
            Config(928 + i) = 0

            tmp_str = "T-KB2 TREVOGA"
            For i = 0 To tmp_str.Length - 1
                Config(960 + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(960 + i) = devision
            i = i + 1
            Config(960 + i) = 0
            tmp_str = "T-KB2 NORMA"
            For i = 0 To tmp_str.Length - 1
                Config(992 + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(992 + i) = devision
            i = i + 1
            Config(992 + i) = 0

            ' The next pair of fixed labels: the first starts at BLOCK_SIZE, used here directly as
            ' an address, and the second at 1056.
            tmp_str = "OHRANA ON"
            For i = 0 To tmp_str.Length - 1
                Config(BLOCK_SIZE + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(BLOCK_SIZE + i) = devision
            i = i + 1
            Config(BLOCK_SIZE + i) = 0
            tmp_str = "OHRANA OFF"
            For i = 0 To tmp_str.Length - 1 'охрана отключена
                Config(1056 + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(1056 + i) = devision
            i = i + 1
            Config(1056 + i) = 0

            ' vxod_cfg entries 9 and 8 are outside the 0–7 text loop and get fixed slots instead.
            ' Entry 9 has three texts (ok, no and low) at 1088, 1120 and 1152, each closed with
            ' devision and 0.
            For i = 0 To vxod_cfg(9).vxod_ok.Length - 1
                Config(1088 + i) = Asc(Mid(vxod_cfg(9).vxod_ok, i + 1, 1))
            Next
            Config(1088 + i) = devision
            i = i + 1
            Config(1088 + i) = 0
            For i = 0 To vxod_cfg(9).vxod_no.Length - 1
                Config(1120 + i) = Asc(Mid(vxod_cfg(9).vxod_no, i + 1, 1))
            Next
            Config(1120 + i) = devision
            i = i + 1
            Config(1120 + i) = 0
            For i = 0 To vxod_cfg(9).vxod_low.Length - 1
                Config(1152 + i) = Asc(Mid(vxod_cfg(9).vxod_low, i + 1, 1))
            Next
            Config(1152 + i) = devision
            i = i + 1
            Config(1152 + i) = 0

            ' Entry 8 writes its no text first, at 1184, and its ok text second, at 1216. This is
            ' the reverse of the ok-then-no order used for the indexed inputs.
            For i = 0 To vxod_cfg(8).vxod_no.Length - 1
                Config(1184 + i) = Asc(Mid(vxod_cfg(8).vxod_no, i + 1, 1))
            Next
            Config(1184 + i) = devision
            i = i + 1
            Config(1184 + i) = 0

            For i = 0 To vxod_cfg(8).vxod_ok.Length - 1
                Config(1216 + i) = Asc(Mid(vxod_cfg(8).vxod_ok, i + 1, 1))
            Next
            Config(1216 + i) = devision
            i = i + 1
            Config(1216 + i) = 0

            ' Names end with a single 0 and no devision separator. Thermo names use 24-byte slots,
            ' IButton_cfg names 16, owner names 16 and radio names 24. A name that fills its whole
            ' slot puts its 0 into the first byte of the next name; for example, a 24-character
            ' thermo name does this.
            For j = 0 To 7 'termonaimenovania
                For i = 0 To termo_cfg(j).name.Length - 1
                    Config(TERMO_NAME_START + j * 24 + i) = Asc(Mid(termo_cfg(j).name, i + 1, 1))
                Next
                Config(TERMO_NAME_START + j * 24 + i) = 0
            Next
            For j = 0 To 11 'ibuttonnaimenovania
                For i = 0 To IButton_cfg(j).name.Length - 1
                    Config(IBUTTON_NAME_START + j * 16 + i) = Asc(Mid(IButton_cfg(j).name, i + 1, 1))
                Next
                Config(IBUTTON_NAME_START + j * 16 + i) = 0
            Next
            For j = 0 To 7 'заказчики
                For i = 0 To owner_cfg(j).name.Length - 1
                    Config(OWNER_NAME_START + j * 16 + i) = Asc(Mid(owner_cfg(j).name, i + 1, 1))
                Next
                Config(OWNER_NAME_START + j * 16 + i) = 0
            Next
            For j = 0 To 15 'радио
                For i = 0 To radio_cfg(j).name.Length - 1
                    Config(RADIO_NAME_START + j * 24 + i) = Asc(Mid(radio_cfg(j).name, i + 1, 1))
                Next
                Config(RADIO_NAME_START + j * 24 + i) = 0
            Next
            ' The device ID needs at least 4 characters. A shorter one is replaced in the text box
            ' itself with 0001 after a warning. Only the first four characters are copied, so a
            ' longer ID is cut to four in the image.
            If (Len(TextBox_ID.Text) < 4) Then
                tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Код прибора"": " & TextBox_ID.Text & Chr(10) & "Исправлено на значение: 0001"
                MsgBox(tmp_str)
                TextBox_ID.Text = "0001"
            End If
            For i = 0 To 3
                Config(DEVICE_ID_ADDRESS_START + i) = Asc(Mid(TextBox_ID.Text, i + 1, 1))
            Next
            ' The arm/disarm PIN is optional. An empty box leaves its four bytes at 0 from the
            ' initial clear. One to three characters are replaced by 4321 with a warning. Only the
            ' first four characters are stored.
            If (Len(TextBox_oko_kb_code.Text) > 0) Then
                If (Len(TextBox_oko_kb_code.Text) < 4) Then
                    tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Код постановки/снятия охраны"": " & TextBox_oko_kb_code.Text & Chr(10) & "Исправлено на значение: 4321"
                    MsgBox(tmp_str)
                    TextBox_oko_kb_code.Text = "4321"
                End If
                For i = 0 To 3
                    Config(ARM_DISARM_PIN_ADDRESS_START + i) = Asc(Mid(TextBox_oko_kb_code.Text, i + 1, 1))
                Next
            End If
            ' Owner PINs follow the same rule, four bytes each at
            ' ARMDISARM_OWNER1_PIN_ADDRESS_START + 4*j. A short PIN is replaced by the owner's
            ' 1-based number repeated four times and written back into owner_cfg, e.g. owner index
            ' 2 gets 3333. An empty PIN leaves zeros.
            For j = 0 To 7
                If (Len(owner_cfg(j).pin) > 0) Then
                    If (Len(owner_cfg(j).pin) < 4) Then
                        tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Код постановки/снятия охраны"": " & owner_cfg(j).pin & Chr(10) & " для пользователя-" & (j + 1).ToString & ". Исправлено на значение: " & (j + 1).ToString & (j + 1).ToString & (j + 1).ToString & (j + 1).ToString
                        MsgBox(tmp_str)
                        owner_cfg(j).pin = (j + 1).ToString & (j + 1).ToString & (j + 1).ToString & (j + 1).ToString
                    End If
                    For i = 0 To 3
                        Config(ARMDISARM_OWNER1_PIN_ADDRESS_START + j * 4 + i) = Asc(Mid(owner_cfg(j).pin, i + 1, 1))
                    Next
                End If
            Next
            ' Duress code: an empty box leaves four zero bytes, and a short entry is reset to 0000
            ' with a warning before its first four characters are stored.
            If (Len(TextBox_force_code.Text) > 0) Then
                If (Len(TextBox_force_code.Text) < 4) Then
                    tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Код под принуждением"": " & TextBox_force_code.Text & Chr(10) & "Исправлено на значение: 0000"
                    MsgBox(tmp_str)
                    TextBox_force_code.Text = "0000"
                End If
                For i = 0 To 3
                    Config(FORCE_PIN_ADDRESS_START + i) = Asc(Mid(TextBox_force_code.Text, i + 1, 1))
                Next
            End If


            ' Mask of the eight main inputs' sms flags: entry 7 adds 128, entry 6 adds
            ' OWNER8_PHONE_W8, and entries 5 down to 0 add 32, 16, 8, 4, 2, 1. Example: only
            ' entries 0 and 3 set → 1 + 8 = 9. Every eight-flag byte below is built this way, with
            ' the same constant for the second-highest entry.
            j = 0
            If (vxod_cfg(7).sms = True) Then j = j + 128
            If (vxod_cfg(6).sms = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).sms = True) Then j = j + 32
            If (vxod_cfg(4).sms = True) Then j = j + 16
            If (vxod_cfg(3).sms = True) Then j = j + 8
            If (vxod_cfg(2).sms = True) Then j = j + 4
            If (vxod_cfg(1).sms = True) Then j = j + 2
            If (vxod_cfg(0).sms = True) Then j = j + 1
            Config(ALARM_SMS_INPUT_ADDRESS_START) = j
            ' One sms mask per extension board, board ind stored at
            ' EXT_ALARM_SMS_VXOD_ADDRESS_START + ind, with input 0 in bit 0.
            For ind = 0 To 3
                j = 0
                If (ext_vxod_cfg(ind, 7).sms = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).sms = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).sms = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).sms = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).sms = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).sms = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).sms = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).sms = True) Then j = j + 1
                Config(EXT_ALARM_SMS_VXOD_ADDRESS_START + ind) = j
            Next

            ' The built-in ext0 board has a single sms mask byte of its own.
            j = 0
            If (ext0_vxod_cfg(7).sms = True) Then j = j + 128
            If (ext0_vxod_cfg(6).sms = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).sms = True) Then j = j + 32
            If (ext0_vxod_cfg(4).sms = True) Then j = j + 16
            If (ext0_vxod_cfg(3).sms = True) Then j = j + 8
            If (ext0_vxod_cfg(2).sms = True) Then j = j + 4
            If (ext0_vxod_cfg(1).sms = True) Then j = j + 2
            If (ext0_vxod_cfg(0).sms = True) Then j = j + 1
            Config(EXT0_ALARM_SMS_VXOD_ADDRESS_START) = j

            ' Ring masks use exactly the same layout as the sms masks above: the main inputs, then
            ' one byte per extension board, then ext0.
            j = 0
            If (vxod_cfg(7).ring = True) Then j = j + 128
            If (vxod_cfg(6).ring = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).ring = True) Then j = j + 32
            If (vxod_cfg(4).ring = True) Then j = j + 16
            If (vxod_cfg(3).ring = True) Then j = j + 8
            If (vxod_cfg(2).ring = True) Then j = j + 4
            If (vxod_cfg(1).ring = True) Then j = j + 2
            If (vxod_cfg(0).ring = True) Then j = j + 1
            Config(ALARM_RING_INPUT_ADDRESS_START) = j
            For ind = 0 To 3
                j = 0
                If (ext_vxod_cfg(ind, 7).ring = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).ring = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).ring = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).ring = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).ring = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).ring = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).ring = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).ring = True) Then j = j + 1
                Config(EXT_ALARM_RING_VXOD_ADDRESS_START + ind) = j
            Next
            j = 0
            If (ext0_vxod_cfg(7).ring = True) Then j = j + 128
            If (ext0_vxod_cfg(6).ring = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).ring = True) Then j = j + 32
            If (ext0_vxod_cfg(4).ring = True) Then j = j + 16
            If (ext0_vxod_cfg(3).ring = True) Then j = j + 8
            If (ext0_vxod_cfg(2).ring = True) Then j = j + 4
            If (ext0_vxod_cfg(1).ring = True) Then j = j + 2
            If (ext0_vxod_cfg(0).ring = True) Then j = j + 1
            Config(EXT0_ALARM_RING_VXOD_ADDRESS_START) = j

            ' Radio sensors 0–7 fill the byte at ALARM_SMS_RF_ADDRESS_START. Sensors 8–15 fill a
            ' second byte at literal address 2115, with sensor 8 in bit 0.
            j = 0
            If (radio_cfg(7).sms = True) Then j = j + 128
            If (radio_cfg(6).sms = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(5).sms = True) Then j = j + 32
            If (radio_cfg(4).sms = True) Then j = j + 16
            If (radio_cfg(3).sms = True) Then j = j + 8
            If (radio_cfg(2).sms = True) Then j = j + 4
            If (radio_cfg(1).sms = True) Then j = j + 2
            If (radio_cfg(0).sms = True) Then j = j + 1
            Config(ALARM_SMS_RF_ADDRESS_START) = j

            j = 0
            If (radio_cfg(15).sms = True) Then j = j + 128
            If (radio_cfg(14).sms = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(13).sms = True) Then j = j + 32
            If (radio_cfg(12).sms = True) Then j = j + 16
            If (radio_cfg(11).sms = True) Then j = j + 8
            If (radio_cfg(10).sms = True) Then j = j + 4
            If (radio_cfg(9).sms = True) Then j = j + 2
            If (radio_cfg(8).sms = True) Then j = j + 1
            Config(2115) = j

            ' The same split applies to the radio ring flags: sensors 0–7 at
            ' ALARM_RING_RF_ADDRESS_START and sensors 8–15 at 2117.
            j = 0
            If (radio_cfg(7).ring = True) Then j = j + 128
            If (radio_cfg(6).ring = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(5).ring = True) Then j = j + 32
            If (radio_cfg(4).ring = True) Then j = j + 16
            If (radio_cfg(3).ring = True) Then j = j + 8
            If (radio_cfg(2).ring = True) Then j = j + 4
            If (radio_cfg(1).ring = True) Then j = j + 2
            If (radio_cfg(0).ring = True) Then j = j + 1
            Config(ALARM_RING_RF_ADDRESS_START) = j

            j = 0
            If (radio_cfg(15).ring = True) Then j = j + 128
            If (radio_cfg(14).ring = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(13).ring = True) Then j = j + 32
            If (radio_cfg(12).ring = True) Then j = j + 16
            If (radio_cfg(11).ring = True) Then j = j + 8
            If (radio_cfg(10).ring = True) Then j = j + 4
            If (radio_cfg(9).ring = True) Then j = j + 2
            If (radio_cfg(8).ring = True) Then j = j + 1
            Config(2117) = j

            ' obriv flags of main inputs 0–7, packed with input 0 in bit 0.
            j = 0
            If (vxod_cfg(7).obriv = True) Then j = j + 128
            If (vxod_cfg(6).obriv = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).obriv = True) Then j = j + 32
            If (vxod_cfg(4).obriv = True) Then j = j + 16
            If (vxod_cfg(3).obriv = True) Then j = j + 8
            If (vxod_cfg(2).obriv = True) Then j = j + 4
            If (vxod_cfg(1).obriv = True) Then j = j + 2
            If (vxod_cfg(0).obriv = True) Then j = j + 1
            Config(INPUT_OBRIV_ADDRESS_START) = j

            ' Fixed command suffixes for play and record. They are closed by a carriage return
            ' (13) and a 0, not by the devision separator used for texts.
            tmp_str = ".amr"",0,100"
            For i = 0 To tmp_str.Length - 1
                Config(PLAY_END_ADDRESS_START + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(PLAY_END_ADDRESS_START + i) = 13
            Config(PLAY_END_ADDRESS_START + i + 1) = 0
            tmp_str = ".amr"",0,3,0,0"
            For i = 0 To tmp_str.Length - 1
                Config(RECORD_END_ADDRESS_START + i) = Asc(Mid(tmp_str, i + 1, 1))
            Next
            Config(RECORD_END_ADDRESS_START + i) = 13
            Config(RECORD_END_ADDRESS_START + i + 1) = 0


            ' The socket code must be exactly five characters. Any other length, including empty,
            ' is reset to 00000 with a warning.
            If (Len(TextBox_tx_code.Text) <> 5) Then
                tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Код радиорозетки"": " & TextBox_tx_code.Text & Chr(10) & "Исправлено на значение: 00000"
                MsgBox(tmp_str)
                TextBox_tx_code.Text = "00000"
            End If

            ' The five characters are read as a binary number, first character most significant.
            ' Each '1' adds its weight of 16, 8, 4, 2 or 1, and any other character counts as 0.
            ' Example: 10110 → 16 + 4 + 2 = 22; 1a1x1 → 16 + 4 + 1 = 21.
            j = 0
            If (Mid(TextBox_tx_code.Text, 1, 1) = "1") Then j = j + 16
            If (Mid(TextBox_tx_code.Text, 2, 1) = "1") Then j = j + 8
            If (Mid(TextBox_tx_code.Text, 3, 1) = "1") Then j = j + 4
            If (Mid(TextBox_tx_code.Text, 4, 1) = "1") Then j = j + 2
            If (Mid(TextBox_tx_code.Text, 5, 1) = "1") Then j = j + 1
            Config(SOCKET_CODE_ADDRESS_START) = j


            ' Entries 8 and 9 share small two-bit masks: entry 9 adds 2 and entry 8 adds 1, so
            ' both set gives 3. The sms and ring bytes that follow use the same pairing.
            j = 0
            If (vxod_cfg(9)._24h = True) Then j = j + 2
            If (vxod_cfg(8)._24h = True) Then j = j + 1
            Config(_24H_ADDRESS_START) = j

            j = 0
            If (vxod_cfg(9).sms = True) Then j = j + 2
            If (vxod_cfg(8).sms = True) Then j = j + 1
            Config(_SMS_ADDRESS_START) = j

            j = 0
            If (vxod_cfg(9).ring = True) Then j = j + 2
            If (vxod_cfg(8).ring = True) Then j = j + 1
            Config(_RING_ADDRESS_START) = j

            ' kz_obriv_24h mask of main inputs 0–7.
            j = 0
            If (vxod_cfg(7).kz_obriv_24h = True) Then j = j + 128
            If (vxod_cfg(6).kz_obriv_24h = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).kz_obriv_24h = True) Then j = j + 32
            If (vxod_cfg(4).kz_obriv_24h = True) Then j = j + 16
            If (vxod_cfg(3).kz_obriv_24h = True) Then j = j + 8
            If (vxod_cfg(2).kz_obriv_24h = True) Then j = j + 4
            If (vxod_cfg(1).kz_obriv_24h = True) Then j = j + 2
            If (vxod_cfg(0).kz_obriv_24h = True) Then j = j + 1
            Config(KZ_OBRIV_24H_ADDRESS_START) = j

            ' Extension board types packed two bits per board. Board 0 uses weights 2 and 1, board
            ' 1 uses 8 and 4, board 2 uses 32 and 16, and board 3 uses 128 and OWNER8_PHONE_W8.
            ' Type 3 sets both bits of its pair, type 2 the upper bit, type 1 the lower bit, and
            ' any other value none. Example: board 0 type 3, board 1 type 2, others 0 → 3 + 8 =
            ' 11.
            j = 0
            If (ext_board_type(3) = 3) Then j = j + 128 + OWNER8_PHONE_W8
            If (ext_board_type(3) = 2) Then j = j + 128
            If (ext_board_type(3) = 1) Then j = j + OWNER8_PHONE_W8
            If (ext_board_type(2) = 3) Then j = j + 32 + 16
            If (ext_board_type(2) = 2) Then j = j + 32
            If (ext_board_type(2) = 1) Then j = j + 16
            If (ext_board_type(1) = 3) Then j = j + 8 + 4
            If (ext_board_type(1) = 2) Then j = j + 8
            If (ext_board_type(1) = 1) Then j = j + 4
            If (ext_board_type(0) = 3) Then j = j + 2 + 1
            If (ext_board_type(0) = 2) Then j = j + 2
            If (ext_board_type(0) = 1) Then j = j + 1
            Config(EXT_TYPE_ADDRESS_START) = j

            ' Each board's input types use the same two-bit packing across two bytes. Inputs 0–3
            ' go to EXT_VXOD_TYPE_ADDRESS_START + 2*ind and inputs 4–7 to the byte after it.
            For ind = 0 To 3
                j = 0
                If (ext_vxod_cfg(ind, 3).type = 3) Then j = j + 128 + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 3).type = 2) Then j = j + 128
                If (ext_vxod_cfg(ind, 3).type = 1) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 2).type = 3) Then j = j + 32 + 16
                If (ext_vxod_cfg(ind, 2).type = 2) Then j = j + 32
                If (ext_vxod_cfg(ind, 2).type = 1) Then j = j + 16
                If (ext_vxod_cfg(ind, 1).type = 3) Then j = j + 8 + 4
                If (ext_vxod_cfg(ind, 1).type = 2) Then j = j + 8
                If (ext_vxod_cfg(ind, 1).type = 1) Then j = j + 4
                If (ext_vxod_cfg(ind, 0).type = 3) Then j = j + 2 + 1
                If (ext_vxod_cfg(ind, 0).type = 2) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).type = 1) Then j = j + 1
                Config(EXT_VXOD_TYPE_ADDRESS_START + ind * 2) = j
                j = 0
                If (ext_vxod_cfg(ind, 7).type = 3) Then j = j + 128 + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 7).type = 2) Then j = j + 128
                If (ext_vxod_cfg(ind, 7).type = 1) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 6).type = 3) Then j = j + 32 + 16
                If (ext_vxod_cfg(ind, 6).type = 2) Then j = j + 32
                If (ext_vxod_cfg(ind, 6).type = 1) Then j = j + 16
                If (ext_vxod_cfg(ind, 5).type = 3) Then j = j + 8 + 4
                If (ext_vxod_cfg(ind, 5).type = 2) Then j = j + 8
                If (ext_vxod_cfg(ind, 5).type = 1) Then j = j + 4
                If (ext_vxod_cfg(ind, 4).type = 3) Then j = j + 2 + 1
                If (ext_vxod_cfg(ind, 4).type = 2) Then j = j + 2
                If (ext_vxod_cfg(ind, 4).type = 1) Then j = j + 1
                Config(EXT_VXOD_TYPE_ADDRESS_START + ind * 2 + 1) = j
            Next

            ' Ext0 input types are packed the same way: inputs 0–3 at EXT0_VXOD_TYPE_ADDRESS_START
            ' and inputs 4–7 at literal address 3263.
            j = 0
            If (ext0_vxod_cfg(3).type = 3) Then j = j + 128 + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(3).type = 2) Then j = j + 128
            If (ext0_vxod_cfg(3).type = 1) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(2).type = 3) Then j = j + 32 + 16
            If (ext0_vxod_cfg(2).type = 2) Then j = j + 32
            If (ext0_vxod_cfg(2).type = 1) Then j = j + 16
            If (ext0_vxod_cfg(1).type = 3) Then j = j + 8 + 4
            If (ext0_vxod_cfg(1).type = 2) Then j = j + 8
            If (ext0_vxod_cfg(1).type = 1) Then j = j + 4
            If (ext0_vxod_cfg(0).type = 3) Then j = j + 2 + 1
            If (ext0_vxod_cfg(0).type = 2) Then j = j + 2
            If (ext0_vxod_cfg(0).type = 1) Then j = j + 1
            Config(EXT0_VXOD_TYPE_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7).type = 3) Then j = j + 128 + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(7).type = 2) Then j = j + 128
            If (ext0_vxod_cfg(7).type = 1) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(6).type = 3) Then j = j + 32 + 16
            If (ext0_vxod_cfg(6).type = 2) Then j = j + 32
            If (ext0_vxod_cfg(6).type = 1) Then j = j + 16
            If (ext0_vxod_cfg(5).type = 3) Then j = j + 8 + 4
            If (ext0_vxod_cfg(5).type = 2) Then j = j + 8
            If (ext0_vxod_cfg(5).type = 1) Then j = j + 4
            If (ext0_vxod_cfg(4).type = 3) Then j = j + 2 + 1
            If (ext0_vxod_cfg(4).type = 2) Then j = j + 2
            If (ext0_vxod_cfg(4).type = 1) Then j = j + 1
            Config(3263) = j

            ' kz mask of main inputs, then the owner masks for timeout, output, do_nothing and
            ' arm_callback, and the output invert mask, all with index 0 in bit 0.
            j = 0
            If (vxod_cfg(7).kz = True) Then j = j + 128
            If (vxod_cfg(6).kz = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).kz = True) Then j = j + 32
            If (vxod_cfg(4).kz = True) Then j = j + 16
            If (vxod_cfg(3).kz = True) Then j = j + 8
            If (vxod_cfg(2).kz = True) Then j = j + 4
            If (vxod_cfg(1).kz = True) Then j = j + 2
            If (vxod_cfg(0).kz = True) Then j = j + 1
            Config(INPUT_KZ_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).timeout = True) Then j = j + 128
            If (owner_cfg(6).timeout = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).timeout = True) Then j = j + 32
            If (owner_cfg(4).timeout = True) Then j = j + 16
            If (owner_cfg(3).timeout = True) Then j = j + 8
            If (owner_cfg(2).timeout = True) Then j = j + 4
            If (owner_cfg(1).timeout = True) Then j = j + 2
            If (owner_cfg(0).timeout = True) Then j = j + 1
            Config(NO_TIMEOUT_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).output = True) Then j = j + 128
            If (owner_cfg(6).output = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).output = True) Then j = j + 32
            If (owner_cfg(4).output = True) Then j = j + 16
            If (owner_cfg(3).output = True) Then j = j + 8
            If (owner_cfg(2).output = True) Then j = j + 4
            If (owner_cfg(1).output = True) Then j = j + 2
            If (owner_cfg(0).output = True) Then j = j + 1
            Config(OUTPUT_BY_CALL_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).do_nothing = True) Then j = j + 128
            If (owner_cfg(6).do_nothing = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).do_nothing = True) Then j = j + 32
            If (owner_cfg(4).do_nothing = True) Then j = j + 16
            If (owner_cfg(3).do_nothing = True) Then j = j + 8
            If (owner_cfg(2).do_nothing = True) Then j = j + 4
            If (owner_cfg(1).do_nothing = True) Then j = j + 2
            If (owner_cfg(0).do_nothing = True) Then j = j + 1
            Config(DO_NOTHING_BY_CALL_ADDRESS_START) = j

            j = 0
            If (vyxod_cfg(7).invert = True) Then j = j + 128
            If (vyxod_cfg(6).invert = True) Then j = j + OWNER8_PHONE_W8
            If (vyxod_cfg(5).invert = True) Then j = j + 32
            If (vyxod_cfg(4).invert = True) Then j = j + 16
            If (vyxod_cfg(3).invert = True) Then j = j + 8
            If (vyxod_cfg(2).invert = True) Then j = j + 4
            If (vyxod_cfg(1).invert = True) Then j = j + 2
            If (vyxod_cfg(0).invert = True) Then j = j + 1
            Config(OUTPUT_INVERT_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).arm_callback = True) Then j = j + 128
            If (owner_cfg(6).arm_callback = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).arm_callback = True) Then j = j + 32
            If (owner_cfg(4).arm_callback = True) Then j = j + 16
            If (owner_cfg(3).arm_callback = True) Then j = j + 8
            If (owner_cfg(2).arm_callback = True) Then j = j + 4
            If (owner_cfg(1).arm_callback = True) Then j = j + 2
            If (owner_cfg(0).arm_callback = True) Then j = j + 1
            Config(ARM_CALLBACK_ADDRESS_START) = j


            ' CInt on free text: a non-numeric entry throws and ends the method through the Catch.
            ' The converted number is stored without a range check.
            Config(JAMMING_BEEP_ADDRESS_START) = CInt(TextBox_jumming_beep.Text)
            Config(COUNTERS_TIMEOUT_LEN_ADDRESS_START) = CInt(TextBox_counters_timeout_len.Text)

            ' Three owner flag masks (sms_jumming, sms_fraud, sms_first), owner index 0 in bit 0.
            j = 0
            If (owner_cfg(7).sms_jumming = True) Then j = j + 128
            If (owner_cfg(6).sms_jumming = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).sms_jumming = True) Then j = j + 32
            If (owner_cfg(4).sms_jumming = True) Then j = j + 16
            If (owner_cfg(3).sms_jumming = True) Then j = j + 8
            If (owner_cfg(2).sms_jumming = True) Then j = j + 4
            If (owner_cfg(1).sms_jumming = True) Then j = j + 2
            If (owner_cfg(0).sms_jumming = True) Then j = j + 1
            Config(GSM_JAMMING_SMS_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).sms_fraud = True) Then j = j + 128
            If (owner_cfg(6).sms_fraud = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).sms_fraud = True) Then j = j + 32
            If (owner_cfg(4).sms_fraud = True) Then j = j + 16
            If (owner_cfg(3).sms_fraud = True) Then j = j + 8
            If (owner_cfg(2).sms_fraud = True) Then j = j + 4
            If (owner_cfg(1).sms_fraud = True) Then j = j + 2
            If (owner_cfg(0).sms_fraud = True) Then j = j + 1
            Config(FRAUD_SMS_ADDRESS_START) = j

            j = 0
            If (owner_cfg(7).sms_first = True) Then j = j + 128
            If (owner_cfg(6).sms_first = True) Then j = j + OWNER8_PHONE_W8
            If (owner_cfg(5).sms_first = True) Then j = j + 32
            If (owner_cfg(4).sms_first = True) Then j = j + 16
            If (owner_cfg(3).sms_first = True) Then j = j + 8
            If (owner_cfg(2).sms_first = True) Then j = j + 4
            If (owner_cfg(1).sms_first = True) Then j = j + 2
            If (owner_cfg(0).sms_first = True) Then j = j + 1
            Config(SMS_FIRST_ADDRESS_START) = j

            ' Combo box positions are stored as they are. With nothing selected, SelectedIndex is
            ' −1.
            Config(GPRS_PROTOCOL_ADDRESS_START) = ComboBox_protocol.SelectedIndex
            Config(OXR_INPUT_TYPE_ADDRESS_START) = ComboBox_oxr_vxod_type.SelectedIndex

            ' Per-sensor values copied one to one, entry j to start + j: 16 radio hysteresis and
            ' output-type bytes, then 8 thermo ones, 12 IButton output types, and 3 ADC output and
            ' filter bytes.
            For j = 0 To 15 'гистерезис радио
                Config(RF_TERMO_HYST_ADDRESS_START + j) = radio_cfg(j).hyst
            Next
            For j = 0 To 15 'тип датчика 1-охрана,2-выход,3-гистерезис
                Config(RADIO_SENSOR_OUT_ADDRESS_START + j) = radio_cfg(j).out
            Next
            For j = 0 To 7 'гистерезис термодатчиков ds1820
                Config(DS1820_HYST_ADDRESS_START + j) = termo_cfg(j).hyst
            Next
            For j = 0 To 7 'тип датчика ds1820 1-охрана,2-выход,3-гистерезис
                Config(DS1820_SENSOR_OUT_ADDRESS_START + j) = termo_cfg(j).out
            Next
            For j = 0 To 11 'тип ключа ibutton
                Config(IBUTTON_OUT_ADDRESS_START + j) = IButton_cfg(j).out
            Next
            For j = 0 To 2 'тип датчика 0-охрана,1-выход
                Config(ADC_OUT_ADDRESS_START + j) = adc_cfg(j).out
                Config(ADC_FILTR_ADDRESS_START + j) = adc_cfg(j).filtr
            Next

            ' Function and timetable bytes of main outputs 0–7.
            For j = 0 To 7
                Config(OUTPUT_MODE_ADDRESS_START + j) = vyxod_cfg(j).func
                Config(OUTPUT_TIMETABLE_ADDRESS_START + j) = vyxod_cfg(j).timetable
            Next

            ' Only the first 16 expert entries supply mode, group and timetable bytes.
            For j = 0 To 15
                Config(EXPERT_MODE_ADDRESS_START + j) = expert_cfg(j).mode
                Config(EXPERT_GROUP_ADDRESS_START + j) = expert_cfg(j).group
                Config(EXPERT_TIMETABLE_ADDRESS_START + j) = expert_cfg(j).timetable
            Next
            ' Pulse lengths of expert entries 8–15 are 16-bit. The high byte goes to 1105 + 2*j
            ' and the low byte to EXPERT_PULSE_ADDRESS_START + 2*j. Example: a pulse of 300 → high
            ' 1, low 44.
            For j = 0 To 7
                Config(1105 + j * 2) = expert_cfg(j + 8).pulse \ 256
                Config(EXPERT_PULSE_ADDRESS_START + j * 2) = expert_cfg(j + 8).pulse Mod 256
            Next
            ' Sync flags of expert entries 0–7 packed into one mask.
            j = 0
            If (expert_cfg(7).sync = True) Then j = j + 128
            If (expert_cfg(6).sync = True) Then j = j + OWNER8_PHONE_W8
            If (expert_cfg(5).sync = True) Then j = j + 32
            If (expert_cfg(4).sync = True) Then j = j + 16
            If (expert_cfg(3).sync = True) Then j = j + 8
            If (expert_cfg(2).sync = True) Then j = j + 4
            If (expert_cfg(1).sync = True) Then j = j + 2
            If (expert_cfg(0).sync = True) Then j = j + 1
            Config(EXPERT_OUT_SYNC_ADDRESS_START) = j
            ' Timetables 0–5 give three bytes each, spaced three apart. Element 0 goes to
            ' TIMETABLE_24_1_ADDRESS_START + 3*j, and elements 1 and 2 go to literal addresses 653
            ' + 3*j and 654 + 3*j.
            For j = 0 To 5
                Config(TIMETABLE_24_1_ADDRESS_START + j * 3) = timetable_cfg(j).timetable(0)
                Config(653 + j * 3) = timetable_cfg(j).timetable(1)
                Config(654 + j * 3) = timetable_cfg(j).timetable(2)
            Next
            ' Timetables 6 and 7 copy 42 elements each. The second block is offset by
            ' TERMO_DS1820_1_EVENT, which serves here as the distance between the two blocks.
            For i = 0 To 1 'для сут и по дням недельных
                For j = 0 To 41
                    Config(TIMETABLE_24_7_1_ADDRESS_START + j + i * TERMO_DS1820_1_EVENT) = timetable_cfg(6 + i).timetable(j)
                Next
            Next

            ' Each of these checkboxes becomes a whole byte, 1 when checked and 0 otherwise.
            j = 0
            If CheckBox_sms_not_owner_denied.Checked = True Then j = j + 1
            Config(SMS_NOT_OWNER_DENIED_ADDRESS_START) = j 'отключение запрещенных sms
            j = 0
            If CheckBox_dtmf_not_owner_denied.Checked = True Then j = j + 1
            Config(DTMF_NOT_OWNER_DENIED_ADDRESS_START) = j 'отключение запрещенных звонков


            ' Group checkboxes 1–8 map to bits 0–7, with checkbox 8 adding 128. This mapping is
            ' used for both the input group byte and the KB group byte.
            j = 0
            If CheckBox_input_group8.Checked = True Then j = j + 128
            If CheckBox_input_group7.Checked = True Then j = j + OWNER8_PHONE_W8
            If CheckBox_input_group6.Checked = True Then j = j + 32
            If CheckBox_input_group5.Checked = True Then j = j + 16
            If CheckBox_input_group4.Checked = True Then j = j + 8
            If CheckBox_input_group3.Checked = True Then j = j + 4
            If CheckBox_input_group2.Checked = True Then j = j + 2
            If CheckBox_input_group1.Checked = True Then j = j + 1
            Config(KB_GROUP_ADDRESS_START) = j 'пароль при постановки охраны на клавиатуре
            j = 0
            If CheckBox_KB_group8.Checked = True Then j = j + 128
            If CheckBox_KB_group7.Checked = True Then j = j + OWNER8_PHONE_W8
            If CheckBox_KB_group6.Checked = True Then j = j + 32
            If CheckBox_KB_group5.Checked = True Then j = j + 16
            If CheckBox_KB_group4.Checked = True Then j = j + 8
            If CheckBox_KB_group3.Checked = True Then j = j + 4
            If CheckBox_KB_group2.Checked = True Then j = j + 2
            If CheckBox_KB_group1.Checked = True Then j = j + 1
            Config(KB_OKO_GROUP_ADDRESS_START) = j 'включение ОКО KEYBOARD
            ' Per-owner sms_denied and dtmf_denied masks, owner 0 in bit 0.
            j = 0
            If owner_cfg(7).sms_denied = True Then j = j + 128
            If owner_cfg(6).sms_denied = True Then j = j + OWNER8_PHONE_W8
            If owner_cfg(5).sms_denied = True Then j = j + 32
            If owner_cfg(4).sms_denied = True Then j = j + 16
            If owner_cfg(3).sms_denied = True Then j = j + 8
            If owner_cfg(2).sms_denied = True Then j = j + 4
            If owner_cfg(1).sms_denied = True Then j = j + 2
            If owner_cfg(0).sms_denied = True Then j = j + 1
            Config(SMS_OWNER_DENIED_ADDRESS_START) = j
            j = 0
            If owner_cfg(7).dtmf_denied = True Then j = j + 128
            If owner_cfg(6).dtmf_denied = True Then j = j + OWNER8_PHONE_W8
            If owner_cfg(5).dtmf_denied = True Then j = j + 32
            If owner_cfg(4).dtmf_denied = True Then j = j + 16
            If owner_cfg(3).dtmf_denied = True Then j = j + 8
            If owner_cfg(2).dtmf_denied = True Then j = j + 4
            If owner_cfg(1).dtmf_denied = True Then j = j + 2
            If owner_cfg(0).dtmf_denied = True Then j = j + 1
            Config(DTMF_OWNER_DENIED_ADDRESS_START) = j

            ' Connection strings are copied character by character and ended with a single 0. No
            ' length limit is applied here, so a long entry continues past its start address into
            ' whatever follows. An empty box writes just the 0.
            For i = 0 To TextBox_balance_ussd.Text.Length - 1
                Config(BALANCE_USSD_ADDRESS_START + i) = Asc(Mid(TextBox_balance_ussd.Text, i + 1, 1))
            Next
            Config(BALANCE_USSD_ADDRESS_START + i) = 0
            ' The balance threshold is a 16-bit value: high byte at 3907, low byte at
            ' BALANCE_LEVEL_ADDRESS_START. Example: 1000 → 3 and 232.
            Config(3907) = CInt(TextBox_balance_level.Text) \ 256
            Config(BALANCE_LEVEL_ADDRESS_START) = CInt(TextBox_balance_level.Text) Mod 256


            ' The APN and the GPRS user name and password use the same zero-terminated copy.
            For i = 0 To TextBox_APN.Text.Length - 1
                Config(APN_ADDRESS_START + i) = Asc(Mid(TextBox_APN.Text, i + 1, 1))
            Next
            Config(APN_ADDRESS_START + i) = 0


            For i = 0 To TextBox_gprs_username.Text.Length - 1
                Config(GPRS_USERNAME_ADDRESS_START + i) = Asc(Mid(TextBox_gprs_username.Text, i + 1, 1))
            Next
            Config(GPRS_USERNAME_ADDRESS_START + i) = 0

            For i = 0 To TextBox_gprs_password.Text.Length - 1
                Config(GPRS_PASSWORD_ADDRESS_START + i) = Asc(Mid(TextBox_gprs_password.Text, i + 1, 1))
            Next
            Config(GPRS_PASSWORD_ADDRESS_START + i) = 0

            ' The Wi-Fi SSID and password, then the two server and two port strings, use the same
            ' zero-terminated copy.
            For i = 0 To TextBox_SSID.Text.Length - 1
                Config(SSID_WIFI_ADDRESS_START + i) = Asc(Mid(TextBox_SSID.Text, i + 1, 1))
            Next
            Config(SSID_WIFI_ADDRESS_START + i) = 0
            For i = 0 To TextBox_wifi_password.Text.Length - 1
                Config(PASS_WIFI_ADDRESS_START + i) = Asc(Mid(TextBox_wifi_password.Text, i + 1, 1))
            Next
            Config(PASS_WIFI_ADDRESS_START + i) = 0


            For i = 0 To TextBox_Server1.Text.Length - 1
                Config(SERVER_1_ADDRESS_START + i) = Asc(Mid(TextBox_Server1.Text, i + 1, 1))
            Next
            Config(SERVER_1_ADDRESS_START + i) = 0

            For i = 0 To TextBox_Server2.Text.Length - 1
                Config(SERVER_2_ADDRESS_START + i) = Asc(Mid(TextBox_Server2.Text, i + 1, 1))
            Next
            Config(SERVER_2_ADDRESS_START + i) = 0


            For i = 0 To TextBox_Port1.Text.Length - 1
                Config(PORT_1_ADDRESS_START + i) = Asc(Mid(TextBox_Port1.Text, i + 1, 1))
            Next
            Config(PORT_1_ADDRESS_START + i) = 0

            For i = 0 To TextBox_Port2.Text.Length - 1
                Config(PORT_2_ADDRESS_START + i) = Asc(Mid(TextBox_Port2.Text, i + 1, 1))
            Next
            Config(PORT_2_ADDRESS_START + i) = 0
            ' Siren length split into a high byte at 4083 and a low byte at
            ' SIRENA_TIME_OUT_LEN_ADDRESS_START. Non-numeric text throws into the Catch.
            Config(4083) = CInt(TextBox_Sirena_Len.Text) \ 256
            Config(SIRENA_TIME_OUT_LEN_ADDRESS_START) = CInt(TextBox_Sirena_Len.Text) Mod 256
            ' Timeouts come from the per-entry settings. Entry 8 fills the tamper slot. Entries
            ' 0–7 and the 16 radio entries each fill consecutive bytes.
            Config(TAMPER_TIME_OUT_LEN_ADDRESS_START) = vxod_cfg(8).timeout
            For j = 0 To 7
                Config(WIRE_TIME_OUT_LEN_ADDRESS_START + j) = vxod_cfg(j).timeout
            Next
            For j = 0 To 15
                Config(RF_TIME_OUT_LEN_ADDRESS_START + j) = radio_cfg(j).timeout
            Next

            ' _24h flags of thermo sensors 0–7.
            j = 0
            If (termo_cfg(7)._24h = True) Then j = j + 128
            If (termo_cfg(6)._24h = True) Then j = j + OWNER8_PHONE_W8
            If (termo_cfg(5)._24h = True) Then j = j + 32
            If (termo_cfg(4)._24h = True) Then j = j + 16
            If (termo_cfg(3)._24h = True) Then j = j + 8
            If (termo_cfg(2)._24h = True) Then j = j + 4
            If (termo_cfg(1)._24h = True) Then j = j + 2
            If (termo_cfg(0)._24h = True) Then j = j + 1
            Config(TERMO_24H_ADDRESS_START) = j
            ' Filter lengths of entry 9 (filtr and filtr_low) and entry 8 are split into bytes.
            ' The high bytes go to literal addresses 3935, 3933 and 4087, and the low bytes to the
            ' named addresses.
            Config(3935) = vxod_cfg(9).filtr \ 256
            Config(INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START) = vxod_cfg(9).filtr Mod 256
            Config(3933) = vxod_cfg(9).filtr_low \ 256
            Config(INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START) = vxod_cfg(9).filtr_low Mod 256
            Config(4087) = vxod_cfg(8).filtr \ 256
            Config(INPUT_TAMPER_FILTR_LEN_ADDRESS_START) = vxod_cfg(8).filtr Mod 256

            ' The text is scaled by 4095/328, rounded by CInt (a half goes to the even neighbour),
            ' then split into high and low bytes. Example: 12 → 49140/328 ≈ 149.8 → 150 → high 0,
            ' low 150. Non-numeric text throws into the Catch.
            Config(3871) = CInt(4095 * TextBox_external_bbp.Text / 328) \ 256
            Config(EXTERNAL_BBP_ADDRESS_START) = CInt(4095 * TextBox_external_bbp.Text / 328) Mod 256

            ' ADC thresholds of channels 0–2 use the same scaling. Vmin: channel 0 high byte at
            ' 811 and low at ADC_V_MIN_ADDRESS_START, channel 1 at 813/812, channel 2 at 815/814.
            ' Vmax follows at 817 (low at ADC_V_MAX_ADDRESS_START), 819/818 and 821/820.
            Config(811) = CInt(4095 * adc_cfg(0).Vmin / 328) \ 256
            Config(ADC_V_MIN_ADDRESS_START) = CInt(4095 * adc_cfg(0).Vmin / 328) Mod 256
            Config(813) = CInt(4095 * adc_cfg(1).Vmin / 328) \ 256
            Config(812) = CInt(4095 * adc_cfg(1).Vmin / 328) Mod 256
            Config(815) = CInt(4095 * adc_cfg(2).Vmin / 328) \ 256
            Config(814) = CInt(4095 * adc_cfg(2).Vmin / 328) Mod 256

            Config(817) = CInt(4095 * adc_cfg(0).Vmax / 328) \ 256
            Config(ADC_V_MAX_ADDRESS_START) = CInt(4095 * adc_cfg(0).Vmax / 328) Mod 256
            Config(819) = CInt(4095 * adc_cfg(1).Vmax / 328) \ 256
            Config(818) = CInt(4095 * adc_cfg(1).Vmax / 328) Mod 256
            Config(821) = CInt(4095 * adc_cfg(2).Vmax / 328) \ 256
            Config(820) = CInt(4095 * adc_cfg(2).Vmax / 328) Mod 256


            ' Input filter lengths are 16-bit: high byte at 3937 + 2*j and low byte at
            ' INPUT_FILTR_LEN_ADDRESS_START + 2*j. Example: filter 260 → 1 and 4.
            For j = 0 To 7
                Config(3937 + j * 2) = vxod_cfg(j).filtr \ 256
                Config(INPUT_FILTR_LEN_ADDRESS_START + j * 2) = vxod_cfg(j).filtr Mod 256
            Next
            ' Type and mode bytes of main inputs 0–7, copied one to one.
            For j = 0 To 7
                Config(VXOD_TYPE_ADDRESS_START + j) = vxod_cfg(j).type
            Next
            For j = 0 To 7
                Config(VXOD_MODE_ADDRESS_START + j) = vxod_cfg(j).mode
            Next

            ' For each extension board, the inputs' mode, timeout, delay, group mask and filter go
            ' to tables with eight bytes per board. Input i of board ind lands at start + 8*ind +
            ' i; for example, board 2 input 5 → offset 21.
            For ind = 0 To 3
                For i = 0 To 7
                    Config(EXT_VXOD_MODE_ADDRESS_START + ind * 8 + i) = ext_vxod_cfg(ind, i).mode
                    Config(EXT_VXOD_TIMEOUT_LEN_ADDRESS_START + ind * 8 + i) = ext_vxod_cfg(ind, i).timeout
                    Config(EXT_VXOD_DELAY_ADDRESS_START + ind * 8 + i) = ext_vxod_cfg(ind, i).delay

                    j = 0
                    ' Group mask of one extension input, group 0 in bit 0.
                    If (ext_vxod_cfg(ind, i).group(7) = True) Then j = j + 128
                    If (ext_vxod_cfg(ind, i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                    If (ext_vxod_cfg(ind, i).group(5) = True) Then j = j + 32
                    If (ext_vxod_cfg(ind, i).group(4) = True) Then j = j + 16
                    If (ext_vxod_cfg(ind, i).group(3) = True) Then j = j + 8
                    If (ext_vxod_cfg(ind, i).group(2) = True) Then j = j + 4
                    If (ext_vxod_cfg(ind, i).group(1) = True) Then j = j + 2
                    If (ext_vxod_cfg(ind, i).group(0) = True) Then j = j + 1
                    Config(EXT_VXOD_GROUP_ADDRESS_START + ind * 8 + i) = j
                    Config(EXT_VXOD_FILTR_LEN_ADDRESS_START + ind * 8 + i) = ext_vxod_cfg(ind, i).filtr
                Next
                ' Board outputs: the function and group mask go to start + 8*ind + i. Timetable
                ' bytes are written only for boards 0 and 1, so boards 2 and 3 get none here.
                For i = 0 To 7
                    Config(EXT_OUTPUT_MODE_ADDRESS_START + ind * 8 + i) = ext_vyxod_cfg(ind, i).func
                    If (ind < 2) Then Config(EXT1_OUTPUT_TIMETABLE_ADDRESS_START + ind * 8 + i) = ext_vyxod_cfg(ind, i).timetable

                    j = 0
                    If (ext_vyxod_cfg(ind, i).group(7) = True) Then j = j + 128
                    If (ext_vyxod_cfg(ind, i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                    If (ext_vyxod_cfg(ind, i).group(5) = True) Then j = j + 32
                    If (ext_vyxod_cfg(ind, i).group(4) = True) Then j = j + 16
                    If (ext_vyxod_cfg(ind, i).group(3) = True) Then j = j + 8
                    If (ext_vyxod_cfg(ind, i).group(2) = True) Then j = j + 4
                    If (ext_vyxod_cfg(ind, i).group(1) = True) Then j = j + 2
                    If (ext_vyxod_cfg(ind, i).group(0) = True) Then j = j + 1
                    Config(EXT_OUTPUT_GROUP_ADDRESS_START + ind * 8 + i) = j
                    ' Output pulse length is stored low byte first, 16 bytes per board. The low
                    ' byte goes to EXT_OUTPUT_PULSE_ADDRESS_START + 16*ind + 2*i and the high byte
                    ' one above. Example: board 1 output 3 → +22 and +23; a length of 600 → 88
                    ' low, 2 high.
                    Config(EXT_OUTPUT_PULSE_ADDRESS_START + 2 * ind * 8 + 1 + i * 2) = ext_vyxod_cfg(ind, i).pulse_len \ 256
                    Config(EXT_OUTPUT_PULSE_ADDRESS_START + 2 * ind * 8 + i * 2) = ext_vyxod_cfg(ind, i).pulse_len Mod 256
                Next
                ' Invert mask of one board's outputs, one byte per board at
                ' EXT_OUTPUT_INVERT_ADDRESS_START + ind.
                j = 0
                If (ext_vyxod_cfg(ind, 7).invert = True) Then j = j + 128
                If (ext_vyxod_cfg(ind, 6).invert = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vyxod_cfg(ind, 5).invert = True) Then j = j + 32
                If (ext_vyxod_cfg(ind, 4).invert = True) Then j = j + 16
                If (ext_vyxod_cfg(ind, 3).invert = True) Then j = j + 8
                If (ext_vyxod_cfg(ind, 2).invert = True) Then j = j + 4
                If (ext_vyxod_cfg(ind, 1).invert = True) Then j = j + 2
                If (ext_vyxod_cfg(ind, 0).invert = True) Then j = j + 1
                Config(EXT_OUTPUT_INVERT_ADDRESS_START + ind) = j
            Next

            ' Accumulator capacity list position, stored as it is (−1 when nothing is selected).
            Config(EXT0_ACC_CAPACITY_ADDRESS_START) = ComboBox_acc_capacity.SelectedIndex

            ' Ext0 inputs use the same per-input tables as one extension board, input i at start +
            ' i.
            For i = 0 To 7
                Config(EXT0_VXOD_MODE_ADDRESS_START + i) = ext0_vxod_cfg(i).mode
                Config(EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START + i) = ext0_vxod_cfg(i).timeout
                Config(EXT0_VXOD_DELAY_ADDRESS_START + i) = ext0_vxod_cfg(i).delay
                j = 0
                If (ext0_vxod_cfg(i).group(7) = True) Then j = j + 128
                If (ext0_vxod_cfg(i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (ext0_vxod_cfg(i).group(5) = True) Then j = j + 32
                If (ext0_vxod_cfg(i).group(4) = True) Then j = j + 16
                If (ext0_vxod_cfg(i).group(3) = True) Then j = j + 8
                If (ext0_vxod_cfg(i).group(2) = True) Then j = j + 4
                If (ext0_vxod_cfg(i).group(1) = True) Then j = j + 2
                If (ext0_vxod_cfg(i).group(0) = True) Then j = j + 1
                Config(EXT0_VXOD_GROUP_ADDRESS_START + i) = j
                Config(EXT0_VXOD_FILTR_LEN_ADDRESS_START + i) = ext0_vxod_cfg(i).filtr
            Next

            ' Ext0 outputs: function, timetable and group mask at start + i. The pulse high byte
            ' goes to literal 913 + 2*i and the low byte to EXT0_OUTPUT_PULSE_ADDRESS_START + 2*i.
            For i = 0 To 7
                Config(EXT0_OUTPUT_MODE_ADDRESS_START + i) = ext0_vyxod_cfg(i).func
                Config(EXT0_OUTPUT_TIMETABLE_ADDRESS_START + i) = ext0_vyxod_cfg(i).timetable

                j = 0
                If (ext0_vyxod_cfg(i).group(7) = True) Then j = j + 128
                If (ext0_vyxod_cfg(i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (ext0_vyxod_cfg(i).group(5) = True) Then j = j + 32
                If (ext0_vyxod_cfg(i).group(4) = True) Then j = j + 16
                If (ext0_vyxod_cfg(i).group(3) = True) Then j = j + 8
                If (ext0_vyxod_cfg(i).group(2) = True) Then j = j + 4
                If (ext0_vyxod_cfg(i).group(1) = True) Then j = j + 2
                If (ext0_vyxod_cfg(i).group(0) = True) Then j = j + 1
                Config(EXT0_OUTPUT_GROUP_ADDRESS_START + i) = j
                Config(913 + i * 2) = ext0_vyxod_cfg(i).pulse_len \ 256
                Config(EXT0_OUTPUT_PULSE_ADDRESS_START + i * 2) = ext0_vyxod_cfg(i).pulse_len Mod 256
            Next
            ' Invert mask of the ext0 outputs.
            j = 0
            If (ext0_vyxod_cfg(7).invert = True) Then j = j + 128
            If (ext0_vyxod_cfg(6).invert = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vyxod_cfg(5).invert = True) Then j = j + 32
            If (ext0_vyxod_cfg(4).invert = True) Then j = j + 16
            If (ext0_vyxod_cfg(3).invert = True) Then j = j + 8
            If (ext0_vyxod_cfg(2).invert = True) Then j = j + 4
            If (ext0_vyxod_cfg(1).invert = True) Then j = j + 2
            If (ext0_vyxod_cfg(0).invert = True) Then j = j + 1
            Config(EXT0_OUTPUT_INVERT_ADDRESS_START) = j

            ' Main output pulse lengths: high byte at 3917 + 2*j, low byte at
            ' OUTPUT_TIME_OUT_LEN_ADDRESS_START + 2*j.
            For j = 0 To 7
                Config(3917 + j * 2) = vyxod_cfg(j).pulse_len \ 256
                Config(OUTPUT_TIME_OUT_LEN_ADDRESS_START + j * 2) = vyxod_cfg(j).pulse_len Mod 256
            Next

            ' Code and number bytes for 32 expert entries. The mode, group and timetable loop
            ' above used only the first 16.
            For j = 0 To 31
                Config(EXPERT_CODE_ADDRESS_START + j) = expert_cfg(j).code
                Config(EXPERT_NUMBER_ADDRESS_START + j) = expert_cfg(j).number
            Next
            ' Group masks of main outputs 0–7, then of ADC channels 0–2, one byte per item.
            For i = 0 To 7
                j = 0
                If (vyxod_cfg(i).group(7) = True) Then j = j + 128
                If (vyxod_cfg(i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (vyxod_cfg(i).group(5) = True) Then j = j + 32
                If (vyxod_cfg(i).group(4) = True) Then j = j + 16
                If (vyxod_cfg(i).group(3) = True) Then j = j + 8
                If (vyxod_cfg(i).group(2) = True) Then j = j + 4
                If (vyxod_cfg(i).group(1) = True) Then j = j + 2
                If (vyxod_cfg(i).group(0) = True) Then j = j + 1
                Config(OUTPUT_GROUP_ADDRESS_START + i) = j
            Next

            For i = 0 To 2
                j = 0
                If (adc_cfg(i).group(7) = True) Then j = j + 128
                If (adc_cfg(i).group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (adc_cfg(i).group(5) = True) Then j = j + 32
                If (adc_cfg(i).group(4) = True) Then j = j + 16
                If (adc_cfg(i).group(3) = True) Then j = j + 8
                If (adc_cfg(i).group(2) = True) Then j = j + 4
                If (adc_cfg(i).group(1) = True) Then j = j + 2
                If (adc_cfg(i).group(0) = True) Then j = j + 1
                Config(ADC_GROUP_ADDRESS_START + i) = j
            Next
            ' Each of the 16 radio entries has three group masks (arm, disarm and home), stored in
            ' three 16-byte tables with entry i at start + i.
            For i = 0 To 15 'охрана
                j = 0
                If (radio_cfg(i).arm_group(7) = True) Then j = j + 128
                If (radio_cfg(i).arm_group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (radio_cfg(i).arm_group(5) = True) Then j = j + 32
                If (radio_cfg(i).arm_group(4) = True) Then j = j + 16
                If (radio_cfg(i).arm_group(3) = True) Then j = j + 8
                If (radio_cfg(i).arm_group(2) = True) Then j = j + 4
                If (radio_cfg(i).arm_group(1) = True) Then j = j + 2
                If (radio_cfg(i).arm_group(0) = True) Then j = j + 1
                Config(RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START + i) = j
            Next
            For i = 0 To 15 'снятие
                j = 0
                If (radio_cfg(i).disarm_group(7) = True) Then j = j + 128
                If (radio_cfg(i).disarm_group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (radio_cfg(i).disarm_group(5) = True) Then j = j + 32
                If (radio_cfg(i).disarm_group(4) = True) Then j = j + 16
                If (radio_cfg(i).disarm_group(3) = True) Then j = j + 8
                If (radio_cfg(i).disarm_group(2) = True) Then j = j + 4
                If (radio_cfg(i).disarm_group(1) = True) Then j = j + 2
                If (radio_cfg(i).disarm_group(0) = True) Then j = j + 1
                Config(RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START + i) = j
            Next
            For i = 0 To 15 'home
                j = 0
                If (radio_cfg(i).home_group(7) = True) Then j = j + 128
                If (radio_cfg(i).home_group(6) = True) Then j = j + OWNER8_PHONE_W8
                If (radio_cfg(i).home_group(5) = True) Then j = j + 32
                If (radio_cfg(i).home_group(4) = True) Then j = j + 16
                If (radio_cfg(i).home_group(3) = True) Then j = j + 8
                If (radio_cfg(i).home_group(2) = True) Then j = j + 4
                If (radio_cfg(i).home_group(1) = True) Then j = j + 2
                If (radio_cfg(i).home_group(0) = True) Then j = j + 1
                Config(RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START + i) = j
            Next
            ' Radio proxodnoi flags take two bytes: entries 8–15 at literal 3605 and entries 0–7
            ' at RADIO_PROXODNOY_ADDRESS_START.
            j = 0
            If (radio_cfg(15).proxodnoi = True) Then j = j + 128
            If (radio_cfg(14).proxodnoi = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(13).proxodnoi = True) Then j = j + 32
            If (radio_cfg(12).proxodnoi = True) Then j = j + 16
            If (radio_cfg(11).proxodnoi = True) Then j = j + 8
            If (radio_cfg(10).proxodnoi = True) Then j = j + 4
            If (radio_cfg(9).proxodnoi = True) Then j = j + 2
            If (radio_cfg(8).proxodnoi = True) Then j = j + 1
            Config(3605) = j
            j = 0
            If (radio_cfg(7).proxodnoi = True) Then j = j + 128
            If (radio_cfg(6).proxodnoi = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(5).proxodnoi = True) Then j = j + 32
            If (radio_cfg(4).proxodnoi = True) Then j = j + 16
            If (radio_cfg(3).proxodnoi = True) Then j = j + 8
            If (radio_cfg(2).proxodnoi = True) Then j = j + 4
            If (radio_cfg(1).proxodnoi = True) Then j = j + 2
            If (radio_cfg(0).proxodnoi = True) Then j = j + 1
            Config(RADIO_PROXODNOY_ADDRESS_START) = j

            ' This byte starts with 128 already set regardless of the controls. IButton keys 8–11
            ' then add bits 0–3. Example: keys 8 and 11 → 128 + 1 + 8 = 137.
            j = 0
            j = j + 128
            If (IButton_cfg(11).multimode = True) Then j = j + 8
            If (IButton_cfg(10).multimode = True) Then j = j + 4
            If (IButton_cfg(9).multimode = True) Then j = j + 2
            If (IButton_cfg(8).multimode = True) Then j = j + 1
            Config(3255) = j

            j = 0
            If (IButton_cfg(7).multimode = True) Then j = j + 128
            If (IButton_cfg(6).multimode = True) Then j = j + OWNER8_PHONE_W8
            If (IButton_cfg(5).multimode = True) Then j = j + 32
            If (IButton_cfg(4).multimode = True) Then j = j + 16
            If (IButton_cfg(3).multimode = True) Then j = j + 8
            If (IButton_cfg(2).multimode = True) Then j = j + 4
            If (IButton_cfg(1).multimode = True) Then j = j + 2
            If (IButton_cfg(0).multimode = True) Then j = j + 1
            Config(IBUTTON_MULTIMODE_ADDRESS_START) = j

            ' Radio ohlazhdenie flags: entries 8–15 at literal 2175 and entries 0–7 at
            ' RADIO_FREEZ_ADDRESS_START.
            j = 0
            If (radio_cfg(15).ohlazhdenie = True) Then j = j + 128
            If (radio_cfg(14).ohlazhdenie = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(13).ohlazhdenie = True) Then j = j + 32
            If (radio_cfg(12).ohlazhdenie = True) Then j = j + 16
            If (radio_cfg(11).ohlazhdenie = True) Then j = j + 8
            If (radio_cfg(10).ohlazhdenie = True) Then j = j + 4
            If (radio_cfg(9).ohlazhdenie = True) Then j = j + 2
            If (radio_cfg(8).ohlazhdenie = True) Then j = j + 1
            Config(2175) = j

            j = 0
            If (radio_cfg(7).ohlazhdenie = True) Then j = j + 128
            If (radio_cfg(6).ohlazhdenie = True) Then j = j + OWNER8_PHONE_W8
            If (radio_cfg(5).ohlazhdenie = True) Then j = j + 32
            If (radio_cfg(4).ohlazhdenie = True) Then j = j + 16
            If (radio_cfg(3).ohlazhdenie = True) Then j = j + 8
            If (radio_cfg(2).ohlazhdenie = True) Then j = j + 4
            If (radio_cfg(1).ohlazhdenie = True) Then j = j + 2
            If (radio_cfg(0).ohlazhdenie = True) Then j = j + 1
            Config(RADIO_FREEZ_ADDRESS_START) = j

            ' Thermo silent and ohlazhdenie masks, then the main input norma_event, invert and
            ' proxodnoi masks, all with index 0 in bit 0.
            j = 0
            If (termo_cfg(7).silent = True) Then j = j + 128
            If (termo_cfg(6).silent = True) Then j = j + OWNER8_PHONE_W8
            If (termo_cfg(5).silent = True) Then j = j + 32
            If (termo_cfg(4).silent = True) Then j = j + 16
            If (termo_cfg(3).silent = True) Then j = j + 8
            If (termo_cfg(2).silent = True) Then j = j + 4
            If (termo_cfg(1).silent = True) Then j = j + 2
            If (termo_cfg(0).silent = True) Then j = j + 1
            Config(TERMO_SILENT_ADDRESS_START) = j

            j = 0
            If (termo_cfg(7).ohlazhdenie = True) Then j = j + 128
            If (termo_cfg(6).ohlazhdenie = True) Then j = j + OWNER8_PHONE_W8
            If (termo_cfg(5).ohlazhdenie = True) Then j = j + 32
            If (termo_cfg(4).ohlazhdenie = True) Then j = j + 16
            If (termo_cfg(3).ohlazhdenie = True) Then j = j + 8
            If (termo_cfg(2).ohlazhdenie = True) Then j = j + 4
            If (termo_cfg(1).ohlazhdenie = True) Then j = j + 2
            If (termo_cfg(0).ohlazhdenie = True) Then j = j + 1
            Config(_1WIRE_FREEZ_ADDRESS_START) = j

            j = 0
            If (vxod_cfg(7).norma_event = True) Then j = j + 128
            If (vxod_cfg(6).norma_event = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).norma_event = True) Then j = j + 32
            If (vxod_cfg(4).norma_event = True) Then j = j + 16
            If (vxod_cfg(3).norma_event = True) Then j = j + 8
            If (vxod_cfg(2).norma_event = True) Then j = j + 4
            If (vxod_cfg(1).norma_event = True) Then j = j + 2
            If (vxod_cfg(0).norma_event = True) Then j = j + 1
            Config(INPUT_NORMA_EVENT_ADDRESS_START) = j

            j = 0
            If (vxod_cfg(7).invert = True) Then j = j + 128
            If (vxod_cfg(6).invert = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).invert = True) Then j = j + 32
            If (vxod_cfg(4).invert = True) Then j = j + 16
            If (vxod_cfg(3).invert = True) Then j = j + 8
            If (vxod_cfg(2).invert = True) Then j = j + 4
            If (vxod_cfg(1).invert = True) Then j = j + 2
            If (vxod_cfg(0).invert = True) Then j = j + 1
            Config(INPUT_INVERT_ADDRESS_START) = j

            j = 0
            If (vxod_cfg(7).proxodnoi = True) Then j = j + 128
            If (vxod_cfg(6).proxodnoi = True) Then j = j + OWNER8_PHONE_W8
            If (vxod_cfg(5).proxodnoi = True) Then j = j + 32
            If (vxod_cfg(4).proxodnoi = True) Then j = j + 16
            If (vxod_cfg(3).proxodnoi = True) Then j = j + 8
            If (vxod_cfg(2).proxodnoi = True) Then j = j + 4
            If (vxod_cfg(1).proxodnoi = True) Then j = j + 2
            If (vxod_cfg(0).proxodnoi = True) Then j = j + 1
            Config(VXOD_PROXODNOY_ADDRESS_START) = j


            ' Six mask bytes per extension board, one table per flag (proxodnoi, _24h, silent,
            ' invert, norma_event, kz_obriv_24h), with board ind at each table's start + ind.
            For ind = 0 To 3
                j = 0
                If (ext_vxod_cfg(ind, 7).proxodnoi = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).proxodnoi = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).proxodnoi = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).proxodnoi = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).proxodnoi = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).proxodnoi = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).proxodnoi = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).proxodnoi = True) Then j = j + 1
                Config(EXT_VXOD_PROXODNOY_ADDRESS_START + ind) = j
                j = 0
                If (ext_vxod_cfg(ind, 7)._24h = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6)._24h = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5)._24h = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4)._24h = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3)._24h = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2)._24h = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1)._24h = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0)._24h = True) Then j = j + 1
                Config(EXT_VXOD_24H_ADDRESS_START + ind) = j
                j = 0
                If (ext_vxod_cfg(ind, 7).silent = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).silent = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).silent = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).silent = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).silent = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).silent = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).silent = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).silent = True) Then j = j + 1
                Config(EXT_VXOD_SILENT_ADDRESS_START + ind) = j
                j = 0
                If (ext_vxod_cfg(ind, 7).invert = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).invert = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).invert = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).invert = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).invert = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).invert = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).invert = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).invert = True) Then j = j + 1
                Config(EXT_VXOD_INVERT_ADDRESS_START + ind) = j
                j = 0
                If (ext_vxod_cfg(ind, 7).norma_event = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).norma_event = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).norma_event = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).norma_event = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).norma_event = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).norma_event = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).norma_event = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).norma_event = True) Then j = j + 1
                Config(EXT_VXOD_NORMA_EVENT_ADDRESS_START + ind) = j
                j = 0
                If (ext_vxod_cfg(ind, 7).kz_obriv_24h = True) Then j = j + 128
                If (ext_vxod_cfg(ind, 6).kz_obriv_24h = True) Then j = j + OWNER8_PHONE_W8
                If (ext_vxod_cfg(ind, 5).kz_obriv_24h = True) Then j = j + 32
                If (ext_vxod_cfg(ind, 4).kz_obriv_24h = True) Then j = j + 16
                If (ext_vxod_cfg(ind, 3).kz_obriv_24h = True) Then j = j + 8
                If (ext_vxod_cfg(ind, 2).kz_obriv_24h = True) Then j = j + 4
                If (ext_vxod_cfg(ind, 1).kz_obriv_24h = True) Then j = j + 2
                If (ext_vxod_cfg(ind, 0).kz_obriv_24h = True) Then j = j + 1
                Config(EXT_VXOD_KZ_OBRIV_ADDRESS_START + ind) = j
            Next

            ' Ext0 masks for the same flags. They also include activate masks for its outputs and
            ' for its inputs.
            j = 0
            If (ext0_vxod_cfg(7).proxodnoi = True) Then j = j + 128
            If (ext0_vxod_cfg(6).proxodnoi = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).proxodnoi = True) Then j = j + 32
            If (ext0_vxod_cfg(4).proxodnoi = True) Then j = j + 16
            If (ext0_vxod_cfg(3).proxodnoi = True) Then j = j + 8
            If (ext0_vxod_cfg(2).proxodnoi = True) Then j = j + 4
            If (ext0_vxod_cfg(1).proxodnoi = True) Then j = j + 2
            If (ext0_vxod_cfg(0).proxodnoi = True) Then j = j + 1
            Config(EXT0_VXOD_PROXODNOY_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7)._24h = True) Then j = j + 128
            If (ext0_vxod_cfg(6)._24h = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5)._24h = True) Then j = j + 32
            If (ext0_vxod_cfg(4)._24h = True) Then j = j + 16
            If (ext0_vxod_cfg(3)._24h = True) Then j = j + 8
            If (ext0_vxod_cfg(2)._24h = True) Then j = j + 4
            If (ext0_vxod_cfg(1)._24h = True) Then j = j + 2
            If (ext0_vxod_cfg(0)._24h = True) Then j = j + 1
            Config(EXT0_VXOD_24H_ADDRESS_START) = j
            j = 0
            If (ext0_vyxod_cfg(7).activate = True) Then j = j + 128
            If (ext0_vyxod_cfg(6).activate = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vyxod_cfg(5).activate = True) Then j = j + 32
            If (ext0_vyxod_cfg(4).activate = True) Then j = j + 16
            If (ext0_vyxod_cfg(3).activate = True) Then j = j + 8
            If (ext0_vyxod_cfg(2).activate = True) Then j = j + 4
            If (ext0_vyxod_cfg(1).activate = True) Then j = j + 2
            If (ext0_vyxod_cfg(0).activate = True) Then j = j + 1
            Config(EXT0_OUT_ACTIVE_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7).activate = True) Then j = j + 128
            If (ext0_vxod_cfg(6).activate = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).activate = True) Then j = j + 32
            If (ext0_vxod_cfg(4).activate = True) Then j = j + 16
            If (ext0_vxod_cfg(3).activate = True) Then j = j + 8
            If (ext0_vxod_cfg(2).activate = True) Then j = j + 4
            If (ext0_vxod_cfg(1).activate = True) Then j = j + 2
            If (ext0_vxod_cfg(0).activate = True) Then j = j + 1
            Config(EXT0_IN_ACTIVE_ADDRESS_START) = j

            j = 0
            If (ext0_vxod_cfg(7).silent = True) Then j = j + 128
            If (ext0_vxod_cfg(6).silent = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).silent = True) Then j = j + 32
            If (ext0_vxod_cfg(4).silent = True) Then j = j + 16
            If (ext0_vxod_cfg(3).silent = True) Then j = j + 8
            If (ext0_vxod_cfg(2).silent = True) Then j = j + 4
            If (ext0_vxod_cfg(1).silent = True) Then j = j + 2
            If (ext0_vxod_cfg(0).silent = True) Then j = j + 1
            Config(EXT0_VXOD_SILENT_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7).invert = True) Then j = j + 128
            If (ext0_vxod_cfg(6).invert = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).invert = True) Then j = j + 32
            If (ext0_vxod_cfg(4).invert = True) Then j = j + 16
            If (ext0_vxod_cfg(3).invert = True) Then j = j + 8
            If (ext0_vxod_cfg(2).invert = True) Then j = j + 4
            If (ext0_vxod_cfg(1).invert = True) Then j = j + 2
            If (ext0_vxod_cfg(0).invert = True) Then j = j + 1
            Config(EXT0_VXOD_INVERT_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7).norma_event = True) Then j = j + 128
            If (ext0_vxod_cfg(6).norma_event = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).norma_event = True) Then j = j + 32
            If (ext0_vxod_cfg(4).norma_event = True) Then j = j + 16
            If (ext0_vxod_cfg(3).norma_event = True) Then j = j + 8
            If (ext0_vxod_cfg(2).norma_event = True) Then j = j + 4
            If (ext0_vxod_cfg(1).norma_event = True) Then j = j + 2
            If (ext0_vxod_cfg(0).norma_event = True) Then j = j + 1
            Config(EXT0_VXOD_NORMA_EVENT_ADDRESS_START) = j
            j = 0
            If (ext0_vxod_cfg(7).kz_obriv_24h = True) Then j = j + 128
            If (ext0_vxod_cfg(6).kz_obriv_24h = True) Then j = j + OWNER8_PHONE_W8
            If (ext0_vxod_cfg(5).kz_obriv_24h = True) Then j = j + 32
            If (ext0_vxod_cfg(4).kz_obriv_24h = True) Then j = j + 16
            If (ext0_vxod_cfg(3).kz_obriv_24h = True) Then j = j + 8
            If (ext0_vxod_cfg(2).kz_obriv_24h = True) Then j = j + 4
            If (ext0_vxod_cfg(1).kz_obriv_24h = True) Then j = j + 2
            If (ext0_vxod_cfg(0).kz_obriv_24h = True) Then j = j + 1
            Config(EXT0_VXOD_KZ_OBRIV_ADDRESS_START) = j

            ' From 4100 upward the image is a list of 4-byte records. Bytes +3 and +2 hold a
            ' 16-bit identifier (high byte, low byte), and +1 and +0 hold two data bytes. adr
            ' grows by 4 after each record. Phone, code and port lengths change how many records
            ' are written, so later records have no fixed address; their identifier bytes tell
            ' them apart.
            adr = 4100
            ' The administrator code needs at least 4 characters. A shorter one is reset to 1234
            ' in the text box after a warning.
            If Len(TextBox_code.Text) < 4 Then
                tmp_str = "Внимание!!!" & Chr(10) & "Неверно указан ""Секретный код управления Администратора"": " & TextBox_code.Text & Chr(10) & "Исправлено на значение: 1234"
                MsgBox(tmp_str)
                TextBox_code.Text = "1234"
            End If
            ' The code is split across two records: PIN_CODE_W1 holds characters 1 and 2, and
            ' PIN_CODE_W2 holds characters 3 and 4. The high identifier byte is 0, and characters
            ' after the fourth are not stored.
            Config(adr + 3) = 0
            Config(adr + 2) = PIN_CODE_W1 'pin code word
            ' The first character goes to +1 and the second to +0, the same order every record
            ' uses for its two data bytes.
            Config(adr + 1) = Asc(Mid(TextBox_code.Text, 1, 1))
            Config(adr + 0) = Asc(Mid(TextBox_code.Text, 2, 1))
            adr = adr + 4
            Config(adr + 3) = 0
            Config(adr + 2) = PIN_CODE_W2 'pin code word
            Config(adr + 1) = Asc(Mid(TextBox_code.Text, 3, 1))
            Config(adr + 0) = Asc(Mid(TextBox_code.Text, 4, 1))
            adr = adr + 4


            ' Owner phones are stored two characters per record. Multiplication binds tighter than
            ' integer division, so the identifier is 1 + j + (i*16)\2 = 1 + j + 8*i, giving each
            ' owner a run of eight identifiers. Example: owner 1 with 12345 → identifiers 9
            ' ('1','2'), 10 ('3','4') and 11 ('5', 0).
            For i = 0 To 7
                For j = 0 To Len(owner_cfg(i).phone) \ 2 - 1
                    Config(adr + 3) = (1 + j + i * 16 \ 2) \ 256
                    Config(adr + 2) = (1 + j + i * 16 \ 2) Mod 256
                    Config(adr + 1) = Asc(Mid(owner_cfg(i).phone, 1 + j * 2, 1))
                    Config(adr + 0) = Asc(Mid(owner_cfg(i).phone, 1 + j * 2 + 1, 1))
                    adr = adr + 4
                Next
                ' After the pair loop, j equals Len\2, the index of the leftover pair. An odd
                ' length stores the last character next to a 0. An even length writes no closing
                ' record, and an empty phone writes nothing at all.
                If (Len(owner_cfg(i).phone) Mod 2 = 1) Then
                    Config(adr + 3) = (1 + j + i * 16 \ 2) \ 256
                    Config(adr + 2) = (1 + j + i * 16 \ 2) Mod 256
                    Config(adr + 1) = Asc(Mid(owner_cfg(i).phone, 1 + j * 2, 1))
                    Config(adr + 0) = 0
                    adr = adr + 4
                End If
            Next
            ' Mode flags record. The armed-group checkboxes form the +0 byte, with group 1 in bit
            ' 0. The option checkboxes form the +1 byte with weights 32, 16, 8, 4, 2 and 1.
            j = 0
            If (CheckBox_armed_gr8.Checked = True) Then j = j + 128
            If (CheckBox_armed_gr7.Checked = True) Then j = j + OWNER8_PHONE_W8
            If (CheckBox_armed_gr6.Checked = True) Then j = j + 32
            If (CheckBox_armed_gr5.Checked = True) Then j = j + 16
            If (CheckBox_armed_gr4.Checked = True) Then j = j + 8
            If (CheckBox_armed_gr3.Checked = True) Then j = j + 4
            If (CheckBox_armed_gr2.Checked = True) Then j = j + 2
            If (CheckBox_armed_gr1.Checked = True) Then j = j + 1
            k = 0
            If (CheckBox_block_arm.Checked = True) Then k = k + 32
            If (CheckBox_arm_wireless_control.Checked = True) Then k = k + 16
            ' Weight 8 is added when clear_buffer is unchecked, the inverse of the other options.
            ' Example: block_arm and gprs_on checked, clear_buffer checked → 32 + 2 = 34.
            If (CheckBox_clear_buffer.Checked = False) Then k = k + 8
            If (CheckBox_arm_wire_control.Checked = True) Then k = k + 4
            If (CheckBox_gprs_on.Checked = True) Then k = k + 2
            If (CheckBox_arm_silent.Checked = True) Then k = k + 1
            Config(adr + 3) = 0
            Config(adr + 2) = MODE_FLAGS_W
            Config(adr + 1) = k
            Config(adr + 0) = j
            adr = adr + 4
            'counter type
            Config(adr + 3) = 0
            ' Counter type record: the +1 byte is 0 and the +0 byte is the list position.
            Config(adr + 2) = COUNTER_TYPE_W
            Config(adr + 1) = 0
            Config(adr + 0) = ComboBox_counter_type.SelectedIndex

            ' UART record: parity in the +1 byte, baud in the +0 byte.
            adr = adr + 4
            Config(adr + 3) = 0
            Config(adr + 2) = COUNTER_UART_W
            ' Parity list position 1 stores &H80 and position 2 stores &H20. Any other position
            ' stores 0.
            j = 0
            If (ComboBox_parity.SelectedIndex = 1) Then j = &H80
            If (ComboBox_parity.SelectedIndex = 2) Then j = &H20
            Config(adr + 1) = j
            ' Baud from the list position: positions 0–5 give 1, 2, 4, 8, 16 and 32, position 6
            ' gives 48 and position 7 gives 96. Any other value, including −1, keeps the default
            ' 8. The ^ operator yields a Double, which is converted to Integer on assignment.
            j = 2 ^ 3
            If (ComboBox_uart_baud.SelectedIndex = 0) Then j = 2 ^ 0
            If (ComboBox_uart_baud.SelectedIndex = 1) Then j = 2 ^ 1
            If (ComboBox_uart_baud.SelectedIndex = 2) Then j = 2 ^ 2
            If (ComboBox_uart_baud.SelectedIndex = 3) Then j = 2 ^ 3
            If (ComboBox_uart_baud.SelectedIndex = 4) Then j = 2 ^ 4
            If (ComboBox_uart_baud.SelectedIndex = 5) Then j = 2 ^ 5
            If (ComboBox_uart_baud.SelectedIndex = 6) Then j = 2 ^ 4 + 2 ^ 5
            If (ComboBox_uart_baud.SelectedIndex = 7) Then j = 2 ^ 5 * 3
            Config(adr + 0) = j
            adr = adr + 4

            ' GPRS period record. Unit position 1 adds 128 and position 2 adds OWNER8_PHONE_W8 to
            ' the send period in the +1 byte, so the period must stay below those bits. Position 0
            ' adds nothing. The +0 byte is the GPRS period; both values come from CInt on text.
            Config(adr + 3) = 0
            Config(adr + 2) = GPRS_PERIOD_W
            j = 0
            If (ComboBox_period_unit.SelectedIndex = 1) Then j = j + 128
            If (ComboBox_period_unit.SelectedIndex = 2) Then j = j + OWNER8_PHONE_W8
            Config(adr + 1) = CInt(TextBox_send_period.Text) + j
            Config(adr + 0) = CInt(TextBox_gprs_period.Text)
            adr = adr + 4

            ' Output state record: mask of the outputs' state flags in +0, and 0 in +1.
            j = 0
            If (vyxod_cfg(7).state = True) Then j = j + 128
            If (vyxod_cfg(6).state = True) Then j = j + OWNER8_PHONE_W8
            If (vyxod_cfg(5).state = True) Then j = j + 32
            If (vyxod_cfg(4).state = True) Then j = j + 16
            If (vyxod_cfg(3).state = True) Then j = j + 8
            If (vyxod_cfg(2).state = True) Then j = j + 4
            If (vyxod_cfg(1).state = True) Then j = j + 2
            If (vyxod_cfg(0).state = True) Then j = j + 1
            Config(adr + 3) = 0
            Config(adr + 2) = OUTPUT_STATE_W
            Config(adr + 1) = 0
            Config(adr + 0) = j
            adr = adr + 4

            ' Radio min/max records use identifier RADIO_1_MIN_MAX_W + j. Negative temperatures
            ' become their two's-complement byte by adding 256, e.g. −10 → 246, while 25 stays 25.
            ' Tmin goes to +1 and Tmax to +0.
            For j = 0 To 15 'mintmax radio
                If radio_cfg(j).Tmin < 0 Then ind = 256 + radio_cfg(j).Tmin Else ind = radio_cfg(j).Tmin
                If radio_cfg(j).Tmax < 0 Then
                    k = 256 + radio_cfg(j).Tmax
                Else
                    k = radio_cfg(j).Tmax
                End If
                Config(adr + 3) = (RADIO_1_MIN_MAX_W + j) \ 256
                Config(adr + 2) = (RADIO_1_MIN_MAX_W + j) Mod 256
                Config(adr + 1) = ind
                Config(adr + 0) = k
                adr = adr + 4
            Next
            ' Owner group masks are packed two owners per record: the even owner at +1 and the odd
            ' owner at +0, with identifier OWNER_1_2_GROUP_W + j. Example: j = 2 covers owners 4
            ' and 5.
            For j = 0 To 3
                k = 0
                If owner_cfg(j * 2).group(7) = True Then k = k + 128
                If owner_cfg(j * 2).group(6) = True Then k = k + OWNER8_PHONE_W8
                If owner_cfg(j * 2).group(5) = True Then k = k + 32
                If owner_cfg(j * 2).group(4) = True Then k = k + 16
                If owner_cfg(j * 2).group(3) = True Then k = k + 8
                If owner_cfg(j * 2).group(2) = True Then k = k + 4
                If owner_cfg(j * 2).group(1) = True Then k = k + 2
                If owner_cfg(j * 2).group(0) = True Then k = k + 1
                ind = 0
                If owner_cfg(j * 2 + 1).group(7) = True Then ind = ind + 128
                If owner_cfg(j * 2 + 1).group(6) = True Then ind = ind + OWNER8_PHONE_W8
                If owner_cfg(j * 2 + 1).group(5) = True Then ind = ind + 32
                If owner_cfg(j * 2 + 1).group(4) = True Then ind = ind + 16
                If owner_cfg(j * 2 + 1).group(3) = True Then ind = ind + 8
                If owner_cfg(j * 2 + 1).group(2) = True Then ind = ind + 4
                If owner_cfg(j * 2 + 1).group(1) = True Then ind = ind + 2
                If owner_cfg(j * 2 + 1).group(0) = True Then ind = ind + 1
                Config(adr + 3) = (OWNER_1_2_GROUP_W + j) \ 256
                Config(adr + 2) = (OWNER_1_2_GROUP_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Thermo min/max records use identifier DS1820_1_MIN_MAX_W + j, with the same +256
            ' treatment for negative values.
            For j = 0 To 7 'mintmax termo
                If termo_cfg(j).Tmin < 0 Then ind = 256 + termo_cfg(j).Tmin Else ind = termo_cfg(j).Tmin
                If termo_cfg(j).Tmax < 0 Then k = 256 + termo_cfg(j).Tmax Else k = termo_cfg(j).Tmax
                Config(adr + 3) = (DS1820_1_MIN_MAX_W + j) \ 256
                Config(adr + 2) = (DS1820_1_MIN_MAX_W + j) Mod 256
                Config(adr + 1) = ind
                Config(adr + 0) = k
                adr = adr + 4
            Next
            ' Thermo sensor codes must be exactly 16 hex characters. Each record carries two bytes
            ' (four hex digits), so each sensor takes four records. The identifier is 100 + j +
            ' (i*8)\2 = 100 + j + 4*i; for example, sensor 2 → 108–111. CByte("&H" + two digits)
            ' parses one byte, and a non-hex digit throws into the Catch.
            For i = 0 To 7
                If Len(termo_cfg(i).code) = 16 Then
                    For j = 0 To 3
                        Config(adr + 3) = (100 + j + i * 8 \ 2) \ 256
                        Config(adr + 2) = (100 + j + i * 8 \ 2) Mod 256
                        Config(adr + 1) = CByte("&H" & Mid(termo_cfg(i).code, 1 + j * 4, 2))
                        Config(adr + 0) = CByte("&H" & Mid(termo_cfg(i).code, 1 + j * 4 + 2, 2))
                        adr = adr + 4
                    Next
                Else
                    ' A non-empty code of any other length is erased from termo_cfg after a
                    ' warning and writes no records. An empty code is skipped without a message.
                    If Len(termo_cfg(i).code) > 0 Then
                        tmp_str = "Внимание!!!" & Chr(10) & "Неверная длина кода термодатчика-" & CStr(i + 1) & Chr(10) & "Код датчика удален!!!"
                        MsgBox(tmp_str)
                        termo_cfg(i).code = ""
                    End If
                End If
            Next
            'port
            For j = 0 To Len(TextBox_port.Text) \ 2 - 1
                ' TextBox_port is split two characters per record, like the phones, with
                ' identifier 132 + j.
                Config(adr + 3) = (132 + j) \ 256
                Config(adr + 2) = (132 + j) Mod 256
                Config(adr + 1) = Asc(Mid(TextBox_port.Text, 1 + j * 2, 1))
                Config(adr + 0) = Asc(Mid(TextBox_port.Text, 1 + j * 2 + 1, 1))
                adr = adr + 4
            Next
            ' Unlike the phones, the port always ends in a zero. An odd length stores the last
            ' character next to a 0. An even length, including empty, adds a record of two zeros.
            ' Example: 8080 → 132 ('8','0'), 133 ('8','0'), 134 (0, 0).
            If (Len(TextBox_port.Text) Mod 2 = 1) Then
                Config(adr + 3) = (132 + j) \ 256
                Config(adr + 2) = (132 + j) Mod 256
                Config(adr + 1) = Asc(Mid(TextBox_port.Text, 1 + j * 2, 1))
                Config(adr + 0) = 0
                adr = adr + 4
            Else
                Config(adr + 3) = (132 + j) \ 256
                Config(adr + 2) = (132 + j) Mod 256
                Config(adr + 1) = 0
                Config(adr + 0) = 0
                adr = adr + 4
            End If
            ' IButton group masks, two keys per record: key 2j at +1 and key 2j+1 at +0, with
            ' identifier IBUTTON_1_2_GROUP_W + j, for 12 keys in total.
            For j = 0 To 5
                k = 0
                If IButton_cfg(j * 2).group(7) = True Then k = k + 128
                If IButton_cfg(j * 2).group(6) = True Then k = k + OWNER8_PHONE_W8
                If IButton_cfg(j * 2).group(5) = True Then k = k + 32
                If IButton_cfg(j * 2).group(4) = True Then k = k + 16
                If IButton_cfg(j * 2).group(3) = True Then k = k + 8
                If IButton_cfg(j * 2).group(2) = True Then k = k + 4
                If IButton_cfg(j * 2).group(1) = True Then k = k + 2
                If IButton_cfg(j * 2).group(0) = True Then k = k + 1
                ind = 0
                If IButton_cfg(j * 2 + 1).group(7) = True Then ind = ind + 128
                If IButton_cfg(j * 2 + 1).group(6) = True Then ind = ind + OWNER8_PHONE_W8
                If IButton_cfg(j * 2 + 1).group(5) = True Then ind = ind + 32
                If IButton_cfg(j * 2 + 1).group(4) = True Then ind = ind + 16
                If IButton_cfg(j * 2 + 1).group(3) = True Then ind = ind + 8
                If IButton_cfg(j * 2 + 1).group(2) = True Then ind = ind + 4
                If IButton_cfg(j * 2 + 1).group(1) = True Then ind = ind + 2
                If IButton_cfg(j * 2 + 1).group(0) = True Then ind = ind + 1
                Config(adr + 3) = (IBUTTON_1_2_GROUP_W + j) \ 256
                Config(adr + 2) = (IBUTTON_1_2_GROUP_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Thermo group masks, two sensors per record, with identifier DS1820_1_2_GROUP_W + j.
            For j = 0 To 3
                k = 0
                If termo_cfg(j * 2).group(7) = True Then k = k + 128
                If termo_cfg(j * 2).group(6) = True Then k = k + OWNER8_PHONE_W8
                If termo_cfg(j * 2).group(5) = True Then k = k + 32
                If termo_cfg(j * 2).group(4) = True Then k = k + 16
                If termo_cfg(j * 2).group(3) = True Then k = k + 8
                If termo_cfg(j * 2).group(2) = True Then k = k + 4
                If termo_cfg(j * 2).group(1) = True Then k = k + 2
                If termo_cfg(j * 2).group(0) = True Then k = k + 1
                ind = 0
                If termo_cfg(j * 2 + 1).group(7) = True Then ind = ind + 128
                If termo_cfg(j * 2 + 1).group(6) = True Then ind = ind + OWNER8_PHONE_W8
                If termo_cfg(j * 2 + 1).group(5) = True Then ind = ind + 32
                If termo_cfg(j * 2 + 1).group(4) = True Then ind = ind + 16
                If termo_cfg(j * 2 + 1).group(3) = True Then ind = ind + 8
                If termo_cfg(j * 2 + 1).group(2) = True Then ind = ind + 4
                If termo_cfg(j * 2 + 1).group(1) = True Then ind = ind + 2
                If termo_cfg(j * 2 + 1).group(0) = True Then ind = ind + 1
                Config(adr + 3) = (DS1820_1_2_GROUP_W + j) \ 256
                Config(adr + 2) = (DS1820_1_2_GROUP_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' The groups of entries 8 and 9 share one TAMPER_220_GROUP_W record: entry 8 at +1 and
            ' entry 9 at +0.
            k = 0
            If (vxod_cfg(8).group(7) = True) Then k = k + 128
            If (vxod_cfg(8).group(6) = True) Then k = k + OWNER8_PHONE_W8
            If (vxod_cfg(8).group(5) = True) Then k = k + 32
            If (vxod_cfg(8).group(4) = True) Then k = k + 16
            If (vxod_cfg(8).group(3) = True) Then k = k + 8
            If (vxod_cfg(8).group(2) = True) Then k = k + 4
            If (vxod_cfg(8).group(1) = True) Then k = k + 2
            If (vxod_cfg(8).group(0) = True) Then k = k + 1

            ind = 0
            If (vxod_cfg(9).group(7) = True) Then ind = ind + 128
            If (vxod_cfg(9).group(6) = True) Then ind = ind + OWNER8_PHONE_W8
            If (vxod_cfg(9).group(5) = True) Then ind = ind + 32
            If (vxod_cfg(9).group(4) = True) Then ind = ind + 16
            If (vxod_cfg(9).group(3) = True) Then ind = ind + 8
            If (vxod_cfg(9).group(2) = True) Then ind = ind + 4
            If (vxod_cfg(9).group(1) = True) Then ind = ind + 2
            If (vxod_cfg(9).group(0) = True) Then ind = ind + 1

            Config(adr + 3) = 0
            Config(adr + 2) = TAMPER_220_GROUP_W
            Config(adr + 1) = k
            Config(adr + 0) = ind
            adr = adr + 4

            ' Owner sms_arm mask in +1 and sms_disarm mask in +0 of a single record.
            k = 0
            If (owner_cfg(7).sms_arm = True) Then k = k + 128
            If (owner_cfg(6).sms_arm = True) Then k = k + OWNER8_PHONE_W8
            If (owner_cfg(5).sms_arm = True) Then k = k + 32
            If (owner_cfg(4).sms_arm = True) Then k = k + 16
            If (owner_cfg(3).sms_arm = True) Then k = k + 8
            If (owner_cfg(2).sms_arm = True) Then k = k + 4
            If (owner_cfg(1).sms_arm = True) Then k = k + 2
            If (owner_cfg(0).sms_arm = True) Then k = k + 1
            ind = 0
            If (owner_cfg(7).sms_disarm = True) Then ind = ind + 128
            If (owner_cfg(6).sms_disarm = True) Then ind = ind + OWNER8_PHONE_W8
            If (owner_cfg(5).sms_disarm = True) Then ind = ind + 32
            If (owner_cfg(4).sms_disarm = True) Then ind = ind + 16
            If (owner_cfg(3).sms_disarm = True) Then ind = ind + 8
            If (owner_cfg(2).sms_disarm = True) Then ind = ind + 4
            If (owner_cfg(1).sms_disarm = True) Then ind = ind + 2
            If (owner_cfg(0).sms_disarm = True) Then ind = ind + 1
            Config(adr + 3) = 0
            Config(adr + 2) = SMS_ARM_DISARM_W
            Config(adr + 1) = k
            Config(adr + 0) = ind
            adr = adr + 4

            ' Owner all_sms mask in +1 and ring mask in +0.
            k = 0
            If (owner_cfg(7).all_sms = True) Then k = k + 128
            If (owner_cfg(6).all_sms = True) Then k = k + OWNER8_PHONE_W8
            If (owner_cfg(5).all_sms = True) Then k = k + 32
            If (owner_cfg(4).all_sms = True) Then k = k + 16
            If (owner_cfg(3).all_sms = True) Then k = k + 8
            If (owner_cfg(2).all_sms = True) Then k = k + 4
            If (owner_cfg(1).all_sms = True) Then k = k + 2
            If (owner_cfg(0).all_sms = True) Then k = k + 1
            ind = 0
            If (owner_cfg(7).ring = True) Then ind = ind + 128
            If (owner_cfg(6).ring = True) Then ind = ind + OWNER8_PHONE_W8
            If (owner_cfg(5).ring = True) Then ind = ind + 32
            If (owner_cfg(4).ring = True) Then ind = ind + 16
            If (owner_cfg(3).ring = True) Then ind = ind + 8
            If (owner_cfg(2).ring = True) Then ind = ind + 4
            If (owner_cfg(1).ring = True) Then ind = ind + 2
            If (owner_cfg(0).ring = True) Then ind = ind + 1
            Config(adr + 3) = 0
            Config(adr + 2) = SMS_RING_W
            Config(adr + 1) = k
            Config(adr + 0) = ind
            adr = adr + 4


            ' Owner answer mask in +1, and both delay selections in +0.
            k = 0
            If (owner_cfg(7).answer = True) Then k = k + 128
            If (owner_cfg(6).answer = True) Then k = k + OWNER8_PHONE_W8
            If (owner_cfg(5).answer = True) Then k = k + 32
            If (owner_cfg(4).answer = True) Then k = k + 16
            If (owner_cfg(3).answer = True) Then k = k + 8
            If (owner_cfg(2).answer = True) Then k = k + 4
            If (owner_cfg(1).answer = True) Then k = k + 2
            If (owner_cfg(0).answer = True) Then k = k + 1
            ind = 0
            ' Two delay list positions share one byte: the 485 delay in the low four bits and the
            ' 1W delay times 16 in the high four bits. Example: positions 3 and 2 → 3 + 32 = 35.
            ind = ComboBox_485_arm_delay.SelectedIndex + ComboBox_1W_arm_delay.SelectedIndex * 16
            Config(adr + 3) = 0
            Config(adr + 2) = ANSWER_ARM_PARAMETER_W
            Config(adr + 1) = k
            Config(adr + 0) = ind
            adr = adr + 4

            'Radio
            For j = 0 To 7
                ' Radio group masks, two sensors per record, with identifier RADIO_1_2_GROUP_W +
                ' j, for 16 sensors in total.
                k = 0
                If (radio_cfg(j * 2).group(7) = True) Then k = k + 128
                If (radio_cfg(j * 2).group(6) = True) Then k = k + OWNER8_PHONE_W8
                If (radio_cfg(j * 2).group(5) = True) Then k = k + 32
                If (radio_cfg(j * 2).group(4) = True) Then k = k + 16
                If (radio_cfg(j * 2).group(3) = True) Then k = k + 8
                If (radio_cfg(j * 2).group(2) = True) Then k = k + 4
                If (radio_cfg(j * 2).group(1) = True) Then k = k + 2
                If (radio_cfg(j * 2).group(0) = True) Then k = k + 1
                ind = 0
                If (radio_cfg(j * 2 + 1).group(7) = True) Then ind = ind + 128
                If (radio_cfg(j * 2 + 1).group(6) = True) Then ind = ind + OWNER8_PHONE_W8
                If (radio_cfg(j * 2 + 1).group(5) = True) Then ind = ind + 32
                If (radio_cfg(j * 2 + 1).group(4) = True) Then ind = ind + 16
                If (radio_cfg(j * 2 + 1).group(3) = True) Then ind = ind + 8
                If (radio_cfg(j * 2 + 1).group(2) = True) Then ind = ind + 4
                If (radio_cfg(j * 2 + 1).group(1) = True) Then ind = ind + 2
                If (radio_cfg(j * 2 + 1).group(0) = True) Then ind = ind + 1
                Config(adr + 3) = (RADIO_1_2_GROUP_W + j) \ 256
                Config(adr + 2) = (RADIO_1_2_GROUP_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Radio codes must be exactly 8 hex characters, stored in two records per sensor. The
            ' identifier is 192 + j + (i*4)\2 = 192 + j + 2*i; for example, sensor 5 → 202 and
            ' 203. A non-empty code of another length is erased after a warning.
            For i = 0 To 15 'code radio
                If (Len(radio_cfg(i).code) = 8) Then
                    For j = 0 To 1
                        Config(adr + 3) = (192 + j + i * 4 \ 2) \ 256
                        Config(adr + 2) = (192 + j + i * 4 \ 2) Mod 256
                        Config(adr + 1) = CByte("&H" & Mid(radio_cfg(i).code, 1 + j * 4, 2))
                        Config(adr + 0) = CByte("&H" & Mid(radio_cfg(i).code, 1 + j * 4 + 2, 2))
                        adr = adr + 4
                    Next
                Else
                    If (Len(radio_cfg(i).code) > 0) Then
                        tmp_str = "Внимание!!!" & Chr(10) & "Неверная длина кода радиодатчика-" & CStr(i + 1) & Chr(10) & "Код датчика удален!!!"
                        MsgBox(tmp_str)
                        radio_cfg(i).code = ""
                    End If
                End If
            Next
            ' Thermo Tn values, two sensors per record. Negative values get 256 added as above. A
            ' result equal to DS1820_8_MIN_MAX_W is stored as &H80 instead.
            For j = 0 To 3 'termo_tn
                If (termo_cfg(j * 2 + 0).Tn < 0) Then ind = 256 + termo_cfg(j * 2 + 0).Tn Else ind = termo_cfg(j * 2 + 0).Tn
                If (termo_cfg(j * 2 + 1).Tn < 0) Then k = 256 + termo_cfg(j * 2 + 1).Tn Else k = termo_cfg(j * 2 + 1).Tn
                If (ind = DS1820_8_MIN_MAX_W) Then ind = &H80
                If (k = DS1820_8_MIN_MAX_W) Then k = &H80

                Config(adr + 3) = (DS1820_1_2_T_NAGREV_W + j) \ 256
                Config(adr + 2) = (DS1820_1_2_T_NAGREV_W + j) Mod 256
                Config(adr + 1) = ind
                Config(adr + 0) = k
                adr = adr + 4
            Next
            ' Radio Tn values follow the same rules, in eight records with identifier
            ' RADIO_1_2_T_NAGREV_W + j.
            For j = 0 To 7
                If (radio_cfg(j * 2 + 0).Tn < 0) Then ind = 256 + radio_cfg(j * 2 + 0).Tn Else ind = radio_cfg(j * 2 + 0).Tn
                If (radio_cfg(j * 2 + 1).Tn < 0) Then k = 256 + radio_cfg(j * 2 + 1).Tn Else k = radio_cfg(j * 2 + 1).Tn
                If (ind = DS1820_8_MIN_MAX_W) Then ind = &H80
                If (k = DS1820_8_MIN_MAX_W) Then k = &H80
                Config(adr + 3) = (RADIO_1_2_T_NAGREV_W + j) \ 256
                Config(adr + 2) = (RADIO_1_2_T_NAGREV_W + j) Mod 256
                Config(adr + 1) = ind
                Config(adr + 0) = k
                adr = adr + 4
            Next
            ' Input parameter bytes, two inputs per record: silent adds 128, _24h adds
            ' OWNER8_PHONE_W8, and the delay is added on top. The delay is summed, not masked, so
            ' it must stay below those flag bits to keep them intact. Example: silent set, _24h
            ' clear, delay 5 → 133.
            For j = 0 To 3 'vxod_parameter
                k = 0
                If (vxod_cfg(j * 2 + 0).silent = True) Then k = k + 128
                If (vxod_cfg(j * 2 + 0)._24h = True) Then k = k + OWNER8_PHONE_W8
                k = k + vxod_cfg(j * 2 + 0).delay
                ind = 0
                If (vxod_cfg(j * 2 + 1).silent = True) Then ind = ind + 128
                If (vxod_cfg(j * 2 + 1)._24h = True) Then ind = ind + OWNER8_PHONE_W8
                ind = ind + vxod_cfg(j * 2 + 1).delay
                Config(adr + 3) = (IN_1_2_PARAMETER_W + j) \ 256
                Config(adr + 2) = (IN_1_2_PARAMETER_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Radio parameter bytes use the same flag-plus-delay sum for 16 sensors in eight
            ' records.
            For j = 0 To 7 'radio_parameter
                k = 0
                If (radio_cfg(j * 2 + 0).silent = True) Then k = k + 128
                If (radio_cfg(j * 2 + 0)._24h = True) Then k = k + OWNER8_PHONE_W8
                k = k + radio_cfg(j * 2 + 0).delay
                ind = 0
                If (radio_cfg(j * 2 + 1).silent = True) Then ind = ind + 128
                If (radio_cfg(j * 2 + 1)._24h = True) Then ind = ind + OWNER8_PHONE_W8
                ind = ind + radio_cfg(j * 2 + 1).delay
                Config(adr + 3) = (RADIO_1_2_PARAMETER_W + j) \ 256
                Config(adr + 2) = (RADIO_1_2_PARAMETER_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Group masks of main inputs 0–7, two per record, with identifier IN_1_2_GROUP_W + j.
            For j = 0 To 3
                k = 0
                If vxod_cfg(j * 2 + 0).group(7) = True Then k = k + 128
                If vxod_cfg(j * 2 + 0).group(6) = True Then k = k + OWNER8_PHONE_W8
                If vxod_cfg(j * 2 + 0).group(5) = True Then k = k + 32
                If vxod_cfg(j * 2 + 0).group(4) = True Then k = k + 16
                If vxod_cfg(j * 2 + 0).group(3) = True Then k = k + 8
                If vxod_cfg(j * 2 + 0).group(2) = True Then k = k + 4
                If vxod_cfg(j * 2 + 0).group(1) = True Then k = k + 2
                If vxod_cfg(j * 2 + 0).group(0) = True Then k = k + 1
                ind = 0
                If vxod_cfg(j * 2 + 1).group(7) = True Then ind = ind + 128
                If vxod_cfg(j * 2 + 1).group(6) = True Then ind = ind + OWNER8_PHONE_W8
                If vxod_cfg(j * 2 + 1).group(5) = True Then ind = ind + 32
                If vxod_cfg(j * 2 + 1).group(4) = True Then ind = ind + 16
                If vxod_cfg(j * 2 + 1).group(3) = True Then ind = ind + 8
                If vxod_cfg(j * 2 + 1).group(2) = True Then ind = ind + 4
                If vxod_cfg(j * 2 + 1).group(1) = True Then ind = ind + 2
                If vxod_cfg(j * 2 + 1).group(0) = True Then ind = ind + 1
                Config(adr + 3) = (IN_1_2_GROUP_W + j) \ 256
                Config(adr + 2) = (IN_1_2_GROUP_W + j) Mod 256
                Config(adr + 1) = k
                Config(adr + 0) = ind
                adr = adr + 4
            Next
            ' Checksum: the XOR of bytes 0–8191 is stored at 8192, so XOR over 0–8192 of a
            ' finished image is 0. Example: for two bytes &H12 and &H34 alone, the XOR would be
            ' &H26. Any later change to Config needs this step repeated.
            crc = 0
            For j = 0 To 8191
                crc = crc Xor Config(j)
            Next
            Config(8192) = crc
        Catch ex As Exception
            ' The message box is the only error report. Exit Sub leaves Config partly rebuilt,
            ' with no new checksum.
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

End Class
