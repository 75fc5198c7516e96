Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Factory settings: a fresh Config of Config_len bytes, fresh *_cfg arrays with their inner
    ''' arrays and empty strings, the default values the editor handlers fall back to, and the
    ''' global controls at the values that refresh_config accepts. The per-item editor controls
    ''' and ComboBox_device_type are left alone.
    ''' </summary>
    Private Sub set_default()
        Dim j, i As Integer
        Try
            ' ReDim makes a new all-zero image of Config_len bytes, so any configuration loaded
            ' earlier is dropped here. show_config saves and restores Config around its call to
            ' set_default for exactly this reason.
            ReDim Config(Config_len - 1)
            ' Inputs 0..7 are the wired inputs, 8 is the tamper and 9 the power input.
            ReDim vxod_cfg(input_max + 1)
            ' Each of these arrays is given max elements, indexes 0 to max - 1, and every element
            ' starts at its type's default. The loops below then give each element its group
            ' arrays and empty strings.
            ReDim owner_cfg(owner_max - 1)
            ReDim radio_cfg(radio_max - 1)
            ReDim termo_cfg(termo_max - 1)
            ReDim IButton_cfg(IButton_max - 1)
            ReDim vyxod_cfg(vyxod_max - 1)
            ReDim expert_cfg(expert_max - 1)
            ReDim adc_cfg(adc_max - 1)
            ReDim ext0_vxod_cfg(ext0_input_max - 1)
            ReDim ext0_vyxod_cfg(ext0_vyxod_max - 1)
            ReDim ext_vxod_cfg(ext_board_max - 1, ext_input_max - 1)
            ReDim ext_vyxod_cfg(ext_board_max - 1, ext_vyxod_max - 1)
            ReDim ext_board_type(ext_board_max - 1)
            ReDim timetable_cfg(timetable_max - 1)

            ' The tamper (8) and power (9) inputs also get timeout 30 and filter 10 here. Only the
            ' power input's two filters are then replaced on the next lines.
            For j = 0 To input_max + 1
                vxod_cfg(j) = new_vxod()
                vxod_cfg(j).timeout = 30
                vxod_cfg(j).filtr = 10
            Next
            vxod_cfg(9).filtr = 1000
            vxod_cfg(9).filtr_low = 6000
            ' Owner strings start empty. When show_config scans the keyed records, it appends
            ' phone characters to this empty phone.
            For j = 0 To owner_max - 1
                owner_cfg(j).group = New Boolean(7) {}
                owner_cfg(j).phone = ""
                owner_cfg(j).pin = ""
                owner_cfg(j).name = ""
            Next
            ' Tn starts at DS1820_8_MIN_MAX_W, the value that cfg_tn returns for a stored &H80. A
            ' radio sensor therefore starts with Tn off.
            For j = 0 To radio_max - 1
                radio_cfg(j).code = ""
                radio_cfg(j).name = ""
                radio_cfg(j).group = New Boolean(7) {}
                radio_cfg(j).arm_group = New Boolean(7) {}
                radio_cfg(j).disarm_group = New Boolean(7) {}
                radio_cfg(j).home_group = New Boolean(7) {}
                radio_cfg(j).Tmin = T_MIN
                radio_cfg(j).Tmax = T_MAX
                radio_cfg(j).Tn = DS1820_8_MIN_MAX_W
                radio_cfg(j).hyst = 2
                radio_cfg(j).timeout = 30
            Next
            For j = 0 To termo_max - 1
                termo_cfg(j).code = ""
                termo_cfg(j).name = ""
                termo_cfg(j).group = New Boolean(7) {}
                termo_cfg(j).Tmin = T_MIN
                termo_cfg(j).Tmax = T_MAX
                termo_cfg(j).Tn = DS1820_8_MIN_MAX_W
                termo_cfg(j).hyst = 2
            Next
            For j = 0 To IButton_max - 1
                IButton_cfg(j).code = ""
                IButton_cfg(j).name = ""
                IButton_cfg(j).group = New Boolean(7) {}
            Next
            For j = 0 To vyxod_max - 1
                vyxod_cfg(j).group = New Boolean(7) {}
            Next
            For j = 0 To adc_max - 1
                adc_cfg(j).group = New Boolean(7) {}
                adc_cfg(j).Vmin = "0"
                adc_cfg(j).Vmax = "0"
            Next
            ' Output j gets its group array in the same pass as input j, so this loop fills
            ' ext0_vyxod_cfg only for indexes below ext0_input_max.
            For j = 0 To ext0_input_max - 1
                ext0_vxod_cfg(j) = new_vxod()
                ext0_vxod_cfg(j).timeout = 30
                ext0_vxod_cfg(j).filtr = 10
                ext0_vyxod_cfg(j).group = New Boolean(7) {}
            Next
            ' The nested loop covers every board i and channel j. Output (i, j) is filled beside
            ' input (i, j), so ext_vyxod_cfg is filled only up to ext_input_max - 1 per board.
            For i = 0 To ext_board_max - 1
                For j = 0 To ext_input_max - 1
                    ext_vxod_cfg(i, j) = new_vxod()
                    ext_vxod_cfg(i, j).timeout = 30
                    ext_vxod_cfg(i, j).filtr = 10
                    ext_vyxod_cfg(i, j).group = New Boolean(7) {}
                Next
            Next
            ' The first timetable_simple entries hold 3 bytes (indexes 0-2) and the rest hold 42
            ' (indexes 0-41). show_config fills 3 bytes for entries 0-5 and 42 for entries 6 and
            ' 7.
            For j = 0 To timetable_max - 1
                If j < timetable_simple Then
                    ReDim timetable_cfg(j).timetable(2)
                Else
                    ReDim timetable_cfg(j).timetable(41)
                End If
            Next

            ' The combo boxes come first: the protocol and counter type handlers overwrite the
            ' server, port, parity and baud boxes, and they run here even when the index does
            ' not change.
            ComboBox_protocol.SelectedIndex = 0
            ' The handler is called directly as well as being triggered by the index assignment,
            ' so its defaults are applied even when the index was already 0.
            ComboBox_protocol_SelectedIndexChanged(ComboBox_protocol, EventArgs.Empty)
            ComboBox_counter_type.SelectedIndex = 0
            ComboBox_counter_type_SelectedIndexChanged(ComboBox_counter_type, EventArgs.Empty)
            ComboBox_oxr_vxod_type.SelectedIndex = 0
            ComboBox_acc_capacity.SelectedIndex = 0
            ComboBox_485_arm_delay.SelectedIndex = 0
            ComboBox_1W_arm_delay.SelectedIndex = 0
            ComboBox_period_unit.SelectedIndex = 0
            ' Index IButton_max is what show_config picks for a stored timezone byte of 0
            ' (IButton_max - 0 \ 4), so the default and an all-zero byte agree.
            ComboBox_timezone.SelectedIndex = IButton_max
            ' Every listed box is unchecked. Boxes that show_config fills from flags then start
            ' from False, and a flag missing from the image leaves its box off.
            For Each box As CheckBox In New CheckBox() {CheckBox_tamper, CheckBox_timezone_summer, CheckBox_sms_not_owner_denied, CheckBox_dtmf_not_owner_denied,
                    CheckBox_input_group1, CheckBox_input_group2, CheckBox_input_group3, CheckBox_input_group4, CheckBox_input_group5, CheckBox_input_group6, CheckBox_input_group7, CheckBox_input_group8,
                    CheckBox_KB_group1, CheckBox_KB_group2, CheckBox_KB_group3, CheckBox_KB_group4, CheckBox_KB_group5, CheckBox_KB_group6, CheckBox_KB_group7, CheckBox_KB_group8,
                    CheckBox_armed_gr1, CheckBox_armed_gr2, CheckBox_armed_gr3, CheckBox_armed_gr4, CheckBox_armed_gr5, CheckBox_armed_gr6, CheckBox_armed_gr7, CheckBox_armed_gr8,
                    CheckBox_block_arm, CheckBox_arm_wireless_control, CheckBox_clear_buffer, CheckBox_arm_wire_control, CheckBox_gprs_on, CheckBox_arm_silent}
                box.Checked = False
            Next
            ' Analog input 1 and the tamper are the two settings of one box pair.
            CheckBox_adc1.Checked = True
            ' The default texts match the shapes that show_config rebuilds: five binary digits for
            ' the tx code, and four characters for the code, taken from two words of two
            ' characters each.
            TextBox_ID.Text = "0001"
            TextBox_tx_code.Text = "00000"
            TextBox_code.Text = "1234"
            TextBox_oko_kb_code.Text = ""
            TextBox_force_code.Text = ""
            TextBox_Sirena_Len.Text = "60"
            TextBox_balance_level.Text = "0"
            TextBox_balance_ussd.Text = ""
            TextBox_jumming_beep.Text = "0"
            TextBox_external_bbp.Text = "0"
            TextBox_gprs_period.Text = "0"
            TextBox_send_period.Text = "1"
            TextBox_counters_timeout_len.Text = "120"
            TextBox_port.Text = "25001"
            TextBox_APN.Text = ""
            TextBox_gprs_username.Text = ""
            TextBox_gprs_password.Text = ""
            TextBox_SSID.Text = ""
            TextBox_wifi_password.Text = ""
        Catch ex As Exception
            ' A failure part-way through shows its message and stops. Arrays already re-created
            ' stay in place, and any later field or control keeps its previous value.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gives a vxod_str whose three texts are empty and whose eight group flags are all False.
    ''' Every input array slot that set_default creates is built with it.
    ''' </summary>
    Private Function new_vxod() As vxod_str
        Dim v As vxod_str
        v.vxod_ok = ""
        v.vxod_no = ""
        v.vxod_low = ""
        v.group = New Boolean(7) {}
        Return v
    End Function

    ''' <summary>
    ''' The inverse of refresh_config: puts every value that Config holds back into the *_cfg
    ''' arrays and the global controls. It starts from the factory settings, so a field the image
    ''' does not hold comes back at its default. Config itself is not changed.
    ''' </summary>
    Private Sub show_config()
        Dim j, ind, i, adr, key, d1, d0 As Integer
        Try
            ' set_default re-creates Config as zeros. The loaded image is kept in a local and put
            ' back afterwards, so every read below sees the loaded bytes, not the zeros.
            Dim loaded As Byte() = Config
            set_default()
            Config = loaded

            ' Bit 2 of this byte is the tamper box and bit 1 is summer time.
            CheckBox_tamper.Checked = cfg_bit(EXTRA_CONFIG_ADDRESS_START, 2)
            CheckBox_timezone_summer.Checked = cfg_bit(EXTRA_CONFIG_ADDRESS_START, 1)
            ' The byte is read as quarter steps around index IButton_max. Values from 0 to
            ' IButton_max * 4 move down the list: j = 4 gives IButton_max - 1, and j = 1 to 3
            ' round down to IButton_max. Values near 256 move up: j = 252 gives IButton_max + 1.
            ' The second bound keeps the index at or below Items.Count - 1. Anything between the
            ' two ranges clears the selection.
            j = Config(TIMEZONE_ADDRESS_START)
            If j <= IButton_max * 4 Then
                ComboBox_timezone.SelectedIndex = IButton_max - j \ 4
            ElseIf j >= 256 - (ComboBox_timezone.Items.Count - 1 - IButton_max) * 4 Then
                ComboBox_timezone.SelectedIndex = IButton_max + (256 - j) \ 4
            Else
                ComboBox_timezone.SelectedIndex = -1
            End If

            ' Labelled texts end at devision, names and network strings at 0.
            For ind = 0 To 3
                ' Boards 0-3 have eight channels each.
                For j = 0 To 7
                    ' Channel number j + 8 * ind owns two 16-byte texts, ok then no. For example,
                    ' ind = 1 and j = 2 is channel 10, with ok at offset 320 and no at offset 336.
                    ext_vxod_cfg(ind, j).vxod_ok = cfg_text(EXT_TEXT_ADDRESS_START + 2 * (j + ind * 8) * 16, 16, devision)
                    ext_vxod_cfg(ind, j).vxod_no = cfg_text(EXT_TEXT_ADDRESS_START + (2 * (j + ind * 8) + 1) * 16, 16, devision)
                Next
            Next
            ' Each 32-byte slot is shared: the wired input's text uses the first 16 bytes and the
            ' ext-0 text the last 16. For j = 1: wired ok at 64, ext-0 ok at 80, wired no at 96,
            ' ext-0 no at 112.
            For j = 0 To 7
                vxod_cfg(j).vxod_ok = cfg_text(2 * j * 32, 16, devision)
                vxod_cfg(j).vxod_no = cfg_text((2 * j + 1) * 32, 16, devision)
                ext0_vxod_cfg(j).vxod_ok = cfg_text(2 * j * 32 + 16, 16, devision)
                ext0_vxod_cfg(j).vxod_no = cfg_text((2 * j + 1) * 32 + 16, 16, devision)
            Next
            ' The power input's three texts are 32 bytes each and start at 1088.
            vxod_cfg(9).vxod_ok = cfg_text(1088, 32, devision)
            vxod_cfg(9).vxod_no = cfg_text(1120, 32, devision)
            vxod_cfg(9).vxod_low = cfg_text(1152, 32, devision)
            ' The tamper's no text comes before its ok text in the image.
            vxod_cfg(8).vxod_no = cfg_text(1184, 32, devision)
            vxod_cfg(8).vxod_ok = cfg_text(1216, 32, devision)
            ' Every array indexed in this loop and the next ones must have at least as many
            ' elements as the loop bound.
            For j = 0 To 7
                termo_cfg(j).name = cfg_text(TERMO_NAME_START + j * 24, 24, 0)
                owner_cfg(j).name = cfg_text(OWNER_NAME_START + j * 16, 16, 0)
                owner_cfg(j).pin = cfg_text(ARMDISARM_OWNER1_PIN_ADDRESS_START + j * 4, 4, 0)
            Next
            For j = 0 To 11
                IButton_cfg(j).name = cfg_text(IBUTTON_NAME_START + j * 16, 16, 0)
            Next
            For j = 0 To 15
                radio_cfg(j).name = cfg_text(RADIO_NAME_START + j * 24, 24, 0)
            Next
            TextBox_ID.Text = cfg_text(DEVICE_ID_ADDRESS_START, 4, 0)
            TextBox_oko_kb_code.Text = cfg_text(ARM_DISARM_PIN_ADDRESS_START, 4, 0)
            TextBox_force_code.Text = cfg_text(FORCE_PIN_ADDRESS_START, 4, 0)

            ' Bit k of each byte belongs to element k, as refresh_config packs them.
            For j = 0 To 7
                ' cfg_bit reads bit j of one shared flag byte, so all eight inputs share each of
                ' these bytes.
                vxod_cfg(j).sms = cfg_bit(ALARM_SMS_INPUT_ADDRESS_START, j)
                vxod_cfg(j).ring = cfg_bit(ALARM_RING_INPUT_ADDRESS_START, j)
                vxod_cfg(j).obriv = cfg_bit(INPUT_OBRIV_ADDRESS_START, j)
                vxod_cfg(j).kz = cfg_bit(INPUT_KZ_ADDRESS_START, j)
                vxod_cfg(j).kz_obriv_24h = cfg_bit(KZ_OBRIV_24H_ADDRESS_START, j)
                vxod_cfg(j).norma_event = cfg_bit(INPUT_NORMA_EVENT_ADDRESS_START, j)
                vxod_cfg(j).invert = cfg_bit(INPUT_INVERT_ADDRESS_START, j)
                vxod_cfg(j).proxodnoi = cfg_bit(VXOD_PROXODNOY_ADDRESS_START, j)
                ' A wired input's timeout is one byte, but its filter is a two-byte word, so the
                ' filters are spaced two bytes apart.
                vxod_cfg(j).timeout = Config(WIRE_TIME_OUT_LEN_ADDRESS_START + j)
                vxod_cfg(j).filtr = cfg_word(INPUT_FILTR_LEN_ADDRESS_START + j * 2)
                vxod_cfg(j).type = Config(VXOD_TYPE_ADDRESS_START + j)
                vxod_cfg(j).mode = Config(VXOD_MODE_ADDRESS_START + j)
                ext0_vxod_cfg(j).sms = cfg_bit(EXT0_ALARM_SMS_VXOD_ADDRESS_START, j)
                ext0_vxod_cfg(j).ring = cfg_bit(EXT0_ALARM_RING_VXOD_ADDRESS_START, j)
                ext0_vxod_cfg(j).proxodnoi = cfg_bit(EXT0_VXOD_PROXODNOY_ADDRESS_START, j)
                ext0_vxod_cfg(j)._24h = cfg_bit(EXT0_VXOD_24H_ADDRESS_START, j)
                ext0_vxod_cfg(j).activate = cfg_bit(EXT0_IN_ACTIVE_ADDRESS_START, j)
                ext0_vxod_cfg(j).silent = cfg_bit(EXT0_VXOD_SILENT_ADDRESS_START, j)
                ext0_vxod_cfg(j).invert = cfg_bit(EXT0_VXOD_INVERT_ADDRESS_START, j)
                ext0_vxod_cfg(j).norma_event = cfg_bit(EXT0_VXOD_NORMA_EVENT_ADDRESS_START, j)
                ext0_vxod_cfg(j).kz_obriv_24h = cfg_bit(EXT0_VXOD_KZ_OBRIV_ADDRESS_START, j)
                ' Ext-0 input types take 2 bits each, four per byte. For example, j = 5 reads byte
                ' START + 1 shifted right by 2, which is bits 2-3.
                ext0_vxod_cfg(j).type = (Config(EXT0_VXOD_TYPE_ADDRESS_START + j \ 4) >> (2 * (j Mod 4))) And 3
                ext0_vxod_cfg(j).mode = Config(EXT0_VXOD_MODE_ADDRESS_START + j)
                ext0_vxod_cfg(j).timeout = Config(EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START + j)
                ext0_vxod_cfg(j).delay = Config(EXT0_VXOD_DELAY_ADDRESS_START + j)
                ' The group byte is unpacked by cfg_bits: bit k becomes group flag k.
                ext0_vxod_cfg(j).group = cfg_bits(Config(EXT0_VXOD_GROUP_ADDRESS_START + j))
                ' Unlike the wired inputs, an ext-0 filter is a single byte.
                ext0_vxod_cfg(j).filtr = Config(EXT0_VXOD_FILTR_LEN_ADDRESS_START + j)
                ext0_vyxod_cfg(j).func = Config(EXT0_OUTPUT_MODE_ADDRESS_START + j)
                ext0_vyxod_cfg(j).timetable = Config(EXT0_OUTPUT_TIMETABLE_ADDRESS_START + j)
                ext0_vyxod_cfg(j).group = cfg_bits(Config(EXT0_OUTPUT_GROUP_ADDRESS_START + j))
                ext0_vyxod_cfg(j).pulse_len = cfg_word(EXT0_OUTPUT_PULSE_ADDRESS_START + j * 2)
                ext0_vyxod_cfg(j).invert = cfg_bit(EXT0_OUTPUT_INVERT_ADDRESS_START, j)
                ext0_vyxod_cfg(j).activate = cfg_bit(EXT0_OUT_ACTIVE_ADDRESS_START, j)
                ' The same loop index also serves the owners, outputs, expert sync flags,
                ' thermometers and iButtons 0-7, since each of these stores eight items.
                owner_cfg(j).timeout = cfg_bit(NO_TIMEOUT_ADDRESS_START, j)
                owner_cfg(j).output = cfg_bit(OUTPUT_BY_CALL_ADDRESS_START, j)
                owner_cfg(j).do_nothing = cfg_bit(DO_NOTHING_BY_CALL_ADDRESS_START, j)
                owner_cfg(j).arm_callback = cfg_bit(ARM_CALLBACK_ADDRESS_START, j)
                owner_cfg(j).sms_jumming = cfg_bit(GSM_JAMMING_SMS_ADDRESS_START, j)
                owner_cfg(j).sms_fraud = cfg_bit(FRAUD_SMS_ADDRESS_START, j)
                owner_cfg(j).sms_first = cfg_bit(SMS_FIRST_ADDRESS_START, j)
                owner_cfg(j).sms_denied = cfg_bit(SMS_OWNER_DENIED_ADDRESS_START, j)
                owner_cfg(j).dtmf_denied = cfg_bit(DTMF_OWNER_DENIED_ADDRESS_START, j)
                vyxod_cfg(j).invert = cfg_bit(OUTPUT_INVERT_ADDRESS_START, j)
                vyxod_cfg(j).func = Config(OUTPUT_MODE_ADDRESS_START + j)
                vyxod_cfg(j).timetable = Config(OUTPUT_TIMETABLE_ADDRESS_START + j)
                vyxod_cfg(j).pulse_len = cfg_word(OUTPUT_TIME_OUT_LEN_ADDRESS_START + j * 2)
                vyxod_cfg(j).group = cfg_bits(Config(OUTPUT_GROUP_ADDRESS_START + j))
                expert_cfg(j).sync = cfg_bit(EXPERT_OUT_SYNC_ADDRESS_START, j)
                termo_cfg(j).hyst = Config(DS1820_HYST_ADDRESS_START + j)
                termo_cfg(j).out = Config(DS1820_SENSOR_OUT_ADDRESS_START + j)
                termo_cfg(j)._24h = cfg_bit(TERMO_24H_ADDRESS_START, j)
                termo_cfg(j).silent = cfg_bit(TERMO_SILENT_ADDRESS_START, j)
                termo_cfg(j).ohlazhdenie = cfg_bit(_1WIRE_FREEZ_ADDRESS_START, j)
                IButton_cfg(j).multimode = cfg_bit(IBUTTON_MULTIMODE_ADDRESS_START, j)
            Next
            ' Sixteen radio flags take two bytes: radio j uses byte START + j \ 8, bit j Mod 8.
            ' For example, j = 11 reads bit 3 of the second byte.
            For j = 0 To 15
                radio_cfg(j).sms = cfg_bit(ALARM_SMS_RF_ADDRESS_START + j \ 8, j Mod 8)
                radio_cfg(j).ring = cfg_bit(ALARM_RING_RF_ADDRESS_START + j \ 8, j Mod 8)
                radio_cfg(j).proxodnoi = cfg_bit(RADIO_PROXODNOY_ADDRESS_START + j \ 8, j Mod 8)
                radio_cfg(j).ohlazhdenie = cfg_bit(RADIO_FREEZ_ADDRESS_START + j \ 8, j Mod 8)
                radio_cfg(j).hyst = Config(RF_TERMO_HYST_ADDRESS_START + j)
                radio_cfg(j).out = Config(RADIO_SENSOR_OUT_ADDRESS_START + j)
                radio_cfg(j).timeout = Config(RF_TIME_OUT_LEN_ADDRESS_START + j)
                radio_cfg(j).arm_group = cfg_bits(Config(RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START + j))
                radio_cfg(j).disarm_group = cfg_bits(Config(RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START + j))
                radio_cfg(j).home_group = cfg_bits(Config(RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START + j))
                expert_cfg(j).mode = Config(EXPERT_MODE_ADDRESS_START + j)
                expert_cfg(j).group = Config(EXPERT_GROUP_ADDRESS_START + j)
                expert_cfg(j).timetable = Config(EXPERT_TIMETABLE_ADDRESS_START + j)
            Next
            ' Only expert entries 8-15 have a pulse word. Entry 8 + j reads the word at START +
            ' 2j.
            For j = 0 To 7
                expert_cfg(j + 8).pulse = cfg_word(EXPERT_PULSE_ADDRESS_START + j * 2)
            Next
            ' Code and number are read for 32 expert entries, so expert_cfg must hold at least 32.
            For j = 0 To 31
                expert_cfg(j).code = Config(EXPERT_CODE_ADDRESS_START + j)
                expert_cfg(j).number = Config(EXPERT_NUMBER_ADDRESS_START + j)
            Next
            ' All twelve iButtons have an output byte. Their multimode flags were split: keys 0-7
            ' came from the loop above, and keys 8-11 come next.
            For j = 0 To 11
                IButton_cfg(j).out = Config(IBUTTON_OUT_ADDRESS_START + j)
            Next
            ' Keys 8..11 sit in bits 0..3 of the next byte, whose bit 7 is always set.
            For j = 8 To 11
                IButton_cfg(j).multimode = cfg_bit(3255, j - 8)
            Next
            ' The analog limits are stored as volts turned to text, so the editor works with
            ' strings here.
            For j = 0 To 2
                adc_cfg(j).out = Config(ADC_OUT_ADDRESS_START + j)
                adc_cfg(j).filtr = Config(ADC_FILTR_ADDRESS_START + j)
                adc_cfg(j).group = cfg_bits(Config(ADC_GROUP_ADDRESS_START + j))
                adc_cfg(j).Vmin = cfg_volt(ADC_V_MIN_ADDRESS_START + j * 2).ToString
                adc_cfg(j).Vmax = cfg_volt(ADC_V_MAX_ADDRESS_START + j * 2).ToString
            Next
            ' Each of entries 0-5 takes three bytes at a stride of 3. For example, j = 2 reads its
            ' first byte at TIMETABLE_24_1_ADDRESS_START + 6 and the other two at 659 and 660.
            For j = 0 To 5
                timetable_cfg(j).timetable(0) = Config(TIMETABLE_24_1_ADDRESS_START + j * 3)
                timetable_cfg(j).timetable(1) = Config(653 + j * 3)
                timetable_cfg(j).timetable(2) = Config(654 + j * 3)
            Next
            ' Entries 6 and 7 each take 42 bytes. The block for entry 7 starts
            ' TERMO_DS1820_1_EVENT bytes after the block for entry 6.
            For i = 0 To 1
                For j = 0 To 41
                    timetable_cfg(6 + i).timetable(j) = Config(TIMETABLE_24_7_1_ADDRESS_START + j + i * TERMO_DS1820_1_EVENT)
                Next
            Next

            ' The tamper reads bit 0 and the power input bit 1 of each of these three flag bytes.
            For j = 8 To 9
                vxod_cfg(j)._24h = cfg_bit(_24H_ADDRESS_START, j - 8)
                vxod_cfg(j).sms = cfg_bit(_SMS_ADDRESS_START, j - 8)
                vxod_cfg(j).ring = cfg_bit(_RING_ADDRESS_START, j - 8)
            Next
            vxod_cfg(8).timeout = Config(TAMPER_TIME_OUT_LEN_ADDRESS_START)
            vxod_cfg(8).filtr = cfg_word(INPUT_TAMPER_FILTR_LEN_ADDRESS_START)
            vxod_cfg(9).filtr = cfg_word(INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START)
            vxod_cfg(9).filtr_low = cfg_word(INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START)

            ' Each board's type is 2 bits of one shared byte. For example, ind = 2 reads bits 4-5.
            ' It is stored in ext_board_type, the same array that the board type combo handler
            ' writes.
            For ind = 0 To 3
                ext_board_type(ind) = (Config(EXT_TYPE_ADDRESS_START) >> (2 * ind)) And 3
                For i = 0 To 7
                    ' One flag byte per board, with bit i for channel i.
                    ext_vxod_cfg(ind, i).sms = cfg_bit(EXT_ALARM_SMS_VXOD_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).ring = cfg_bit(EXT_ALARM_RING_VXOD_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).proxodnoi = cfg_bit(EXT_VXOD_PROXODNOY_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i)._24h = cfg_bit(EXT_VXOD_24H_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).silent = cfg_bit(EXT_VXOD_SILENT_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).invert = cfg_bit(EXT_VXOD_INVERT_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).norma_event = cfg_bit(EXT_VXOD_NORMA_EVENT_ADDRESS_START + ind, i)
                    ext_vxod_cfg(ind, i).kz_obriv_24h = cfg_bit(EXT_VXOD_KZ_OBRIV_ADDRESS_START + ind, i)
                    ' Types take two bytes per board, four channels per byte. For example, ind = 1
                    ' and i = 6 reads byte START + 3, bits 4-5.
                    ext_vxod_cfg(ind, i).type = (Config(EXT_VXOD_TYPE_ADDRESS_START + ind * 2 + i \ 4) >> (2 * (i Mod 4))) And 3
                    ext_vxod_cfg(ind, i).mode = Config(EXT_VXOD_MODE_ADDRESS_START + ind * 8 + i)
                    ext_vxod_cfg(ind, i).timeout = Config(EXT_VXOD_TIMEOUT_LEN_ADDRESS_START + ind * 8 + i)
                    ext_vxod_cfg(ind, i).delay = Config(EXT_VXOD_DELAY_ADDRESS_START + ind * 8 + i)
                    ext_vxod_cfg(ind, i).group = cfg_bits(Config(EXT_VXOD_GROUP_ADDRESS_START + ind * 8 + i))
                    ext_vxod_cfg(ind, i).filtr = Config(EXT_VXOD_FILTR_LEN_ADDRESS_START + ind * 8 + i)
                    ext_vyxod_cfg(ind, i).func = Config(EXT_OUTPUT_MODE_ADDRESS_START + ind * 8 + i)
                    ' Only boards 0 and 1 have output timetable bytes. Boards 2 and 3 keep the
                    ' value that set_default left.
                    If (ind < 2) Then ext_vyxod_cfg(ind, i).timetable = Config(EXT1_OUTPUT_TIMETABLE_ADDRESS_START + ind * 8 + i)
                    ext_vyxod_cfg(ind, i).group = cfg_bits(Config(EXT_OUTPUT_GROUP_ADDRESS_START + ind * 8 + i))
                    ' Pulses are words, 16 bytes per board. For example, ind = 1 and i = 2 reads
                    ' the word at START + 20.
                    ext_vyxod_cfg(ind, i).pulse_len = cfg_word(EXT_OUTPUT_PULSE_ADDRESS_START + 2 * ind * 8 + i * 2)
                    ext_vyxod_cfg(ind, i).invert = cfg_bit(EXT_OUTPUT_INVERT_ADDRESS_START + ind, i)
                Next
            Next

            ' The protocol goes before the server and port boxes, whose values its handler
            ' overwrites.
            ComboBox_protocol.SelectedIndex = Config(GPRS_PROTOCOL_ADDRESS_START)
            ' An index read straight from a byte must be inside the combo's item range, or the
            ' assignment fails and the rest of the load is skipped.
            ComboBox_oxr_vxod_type.SelectedIndex = Config(OXR_INPUT_TYPE_ADDRESS_START)
            ComboBox_acc_capacity.SelectedIndex = Config(EXT0_ACC_CAPACITY_ADDRESS_START)
            ' The first character is bit 4 and the fifth bit 0.
            Dim tx_code As String = ""
            ' Reading from bit 4 down to bit 0 puts the high bit first. For example, a byte of 5
            ' gives "00101".
            For j = 4 To 0 Step -1
                If cfg_bit(SOCKET_CODE_ADDRESS_START, j) Then tx_code = tx_code & "1" Else tx_code = tx_code & "0"
            Next
            TextBox_tx_code.Text = tx_code
            TextBox_jumming_beep.Text = Config(JAMMING_BEEP_ADDRESS_START).ToString
            TextBox_counters_timeout_len.Text = Config(COUNTERS_TIMEOUT_LEN_ADDRESS_START).ToString
            ' Only an exact 1 ticks these boxes. Any other non-zero value leaves them clear.
            CheckBox_sms_not_owner_denied.Checked = (Config(SMS_NOT_OWNER_DENIED_ADDRESS_START) = 1)
            CheckBox_dtmf_not_owner_denied.Checked = (Config(DTMF_NOT_OWNER_DENIED_ADDRESS_START) = 1)
            ' Bit k of the byte ticks group box k + 1.
            set_checks(Config(KB_GROUP_ADDRESS_START), CheckBox_input_group1, CheckBox_input_group2, CheckBox_input_group3, CheckBox_input_group4, CheckBox_input_group5, CheckBox_input_group6, CheckBox_input_group7, CheckBox_input_group8)
            set_checks(Config(KB_OKO_GROUP_ADDRESS_START), CheckBox_KB_group1, CheckBox_KB_group2, CheckBox_KB_group3, CheckBox_KB_group4, CheckBox_KB_group5, CheckBox_KB_group6, CheckBox_KB_group7, CheckBox_KB_group8)
            TextBox_balance_ussd.Text = cfg_text(BALANCE_USSD_ADDRESS_START, Balance_len + 1, 0)
            TextBox_balance_level.Text = cfg_word(BALANCE_LEVEL_ADDRESS_START).ToString
            TextBox_APN.Text = cfg_text(APN_ADDRESS_START, 32, 0)
            TextBox_gprs_username.Text = cfg_text(GPRS_USERNAME_ADDRESS_START, 32, 0)
            TextBox_gprs_password.Text = cfg_text(GPRS_PASSWORD_ADDRESS_START, 32, 0)
            TextBox_SSID.Text = cfg_text(SSID_WIFI_ADDRESS_START, ssid_wifi_len + 1, 0)
            TextBox_wifi_password.Text = cfg_text(PASS_WIFI_ADDRESS_START, pass_wifi_len + 1, 0)
            TextBox_Server1.Text = cfg_text(SERVER_1_ADDRESS_START, 32, 0)
            TextBox_Server2.Text = cfg_text(SERVER_2_ADDRESS_START, 32, 0)
            TextBox_Port1.Text = cfg_text(PORT_1_ADDRESS_START, 16, 0)
            TextBox_Port2.Text = cfg_text(PORT_2_ADDRESS_START, 16, 0)
            TextBox_Sirena_Len.Text = cfg_word(SIRENA_TIME_OUT_LEN_ADDRESS_START).ToString
            ' The stored word is turned back into whole volts by cfg_volt.
            TextBox_external_bbp.Text = cfg_volt(EXTERNAL_BBP_ADDRESS_START).ToString

            ' The keyed records from 4100 on, each +0 data2, +1 data1, +2 and +3 the key, until
            ' the fill.
            Dim code As String = ""
            ' Records that append (phone, code, sensor codes and port) build their text in record
            ' order. The other records overwrite, so when a key repeats, the last record wins.
            Dim port_text As String = ""
            adr = 4100
            ' Records are 4 bytes long, starting at 4100. The scan stops at the first key of FFFF
            ' or before a record would pass byte 8191, whichever comes first.
            While adr + 3 < 8192
                ' The key is little-endian: bytes 5 and 1 at +2 and +3 give 261. A key that
                ' matches no Case is skipped.
                key = Config(adr + 2) + 256 * Config(adr + 3)
                If key = &HFFFF Then Exit While
                d1 = Config(adr + 1)
                d0 = Config(adr + 0)
                Select Case key
                    Case OWNER1_PHONE_W1 To OWNER8_PHONE_W8
                        ' Eight words per owner. For example, key 10 gives (10 - 1) \ 8 = 1, the
                        ' second owner.
                        i = (key - 1) \ 8
                        owner_cfg(i).phone = owner_cfg(i).phone & Chr(d1)
                        ' d1 is always appended, but d0 only when it is non-zero, so a number of
                        ' odd length can end in a word whose low byte is 0.
                        If d0 <> 0 Then owner_cfg(i).phone = owner_cfg(i).phone & Chr(d0)
                    ' Each PIN word adds two characters, high byte first, so the two words
                    ' together give four characters.
                    Case PIN_CODE_W1, PIN_CODE_W2
                        code = code & Chr(d1) & Chr(d0)
                    Case MODE_FLAGS_W
                        CheckBox_block_arm.Checked = (d1 And 32) <> 0
                        CheckBox_arm_wireless_control.Checked = (d1 And 16) <> 0
                        ' Bit 3 is inverted: the box is ticked when the bit is 0.
                        CheckBox_clear_buffer.Checked = (d1 And 8) = 0
                        CheckBox_arm_wire_control.Checked = (d1 And 4) <> 0
                        CheckBox_gprs_on.Checked = (d1 And 2) <> 0
                        CheckBox_arm_silent.Checked = (d1 And 1) <> 0
                        ' The low byte of the mode word holds the armed group flags.
                        set_checks(d0, CheckBox_armed_gr1, CheckBox_armed_gr2, CheckBox_armed_gr3, CheckBox_armed_gr4, CheckBox_armed_gr5, CheckBox_armed_gr6, CheckBox_armed_gr7, CheckBox_armed_gr8)
                    Case COUNTER_TYPE_W
                        ' The counter type goes before parity and baud, which its handler sets.
                        ComboBox_counter_type.SelectedIndex = d0
                    Case COUNTER_UART_W
                        ' The high byte picks the parity: &H80 gives index 1, &H20 gives index 2,
                        ' and anything else gives 0.
                        If d1 = &H80 Then
                            ComboBox_parity.SelectedIndex = 1
                        ElseIf d1 = &H20 Then
                            ComboBox_parity.SelectedIndex = 2
                        Else
                            ComboBox_parity.SelectedIndex = 0
                        End If
                        ' The low byte is looked up in the table. For example, 48 gives index 6,
                        ' and a value not in the table gives -1, which clears the selection.
                        ComboBox_uart_baud.SelectedIndex = Array.IndexOf(New Integer() {1, 2, 4, 8, 16, 32, 48, 96}, d0)
                    Case GPRS_PERIOD_W
                        ' Bit 7 picks unit 1, and otherwise the mask OWNER8_PHONE_W8 picks unit 2.
                        ' The low 6 bits are the send period, so d1 = &H85 gives unit 1 and period
                        ' 5.
                        If (d1 And 128) <> 0 Then
                            ComboBox_period_unit.SelectedIndex = 1
                        ElseIf (d1 And OWNER8_PHONE_W8) <> 0 Then
                            ComboBox_period_unit.SelectedIndex = 2
                        Else
                            ComboBox_period_unit.SelectedIndex = 0
                        End If
                        TextBox_send_period.Text = (d1 And 63).ToString
                        TextBox_gprs_period.Text = d0.ToString
                    ' Output j takes bit j of the low byte.
                    Case OUTPUT_STATE_W
                        For j = 0 To 7
                            vyxod_cfg(j).state = cfg_bits(d0)(j)
                        Next
                    Case RADIO_1_MIN_MAX_W To RADIO_16_MIN_MAX_W
                        ' The limits are signed bytes. For example, a stored 251 becomes -5.
                        radio_cfg(key - RADIO_1_MIN_MAX_W).Tmin = cfg_s8(d1)
                        radio_cfg(key - RADIO_1_MIN_MAX_W).Tmax = cfg_s8(d0)
                    ' Each key carries two owners, the even one in d1. For example, key
                    ' OWNER_1_2_GROUP_W + 3 sets owners 6 and 7.
                    Case OWNER_1_2_GROUP_W To OWNER_7_8_GROUP_W
                        owner_cfg((key - OWNER_1_2_GROUP_W) * 2).group = cfg_bits(d1)
                        owner_cfg((key - OWNER_1_2_GROUP_W) * 2 + 1).group = cfg_bits(d0)
                    Case DS1820_1_MIN_MAX_W To DS1820_8_MIN_MAX_W
                        termo_cfg(key - DS1820_1_MIN_MAX_W).Tmin = cfg_s8(d1)
                        termo_cfg(key - DS1820_1_MIN_MAX_W).Tmax = cfg_s8(d0)
                    ' Each sensor has four words. Each word adds four hex digits, so a full code
                    ' is 16 digits long.
                    Case DS1820_1_W1 To DS1820_8_W4
                        i = (key - DS1820_1_W1) \ 4
                        termo_cfg(i).code = termo_cfg(i).code & d1.ToString("X2") & d0.ToString("X2")
                    ' Zero bytes are skipped, so the port text simply ends where its bytes run
                    ' out.
                    Case COUNTER_PORT_W1 To COUNTER_PORT_W3
                        If d1 <> 0 Then port_text = port_text & Chr(d1)
                        If d0 <> 0 Then port_text = port_text & Chr(d0)
                    Case IBUTTON_1_2_GROUP_W To IBUTTON_11_12_GROUP_W
                        IButton_cfg((key - IBUTTON_1_2_GROUP_W) * 2).group = cfg_bits(d1)
                        IButton_cfg((key - IBUTTON_1_2_GROUP_W) * 2 + 1).group = cfg_bits(d0)
                    Case DS1820_1_2_GROUP_W To DS1820_7_8_GROUP_W
                        termo_cfg((key - DS1820_1_2_GROUP_W) * 2).group = cfg_bits(d1)
                        termo_cfg((key - DS1820_1_2_GROUP_W) * 2 + 1).group = cfg_bits(d0)
                    Case TAMPER_220_GROUP_W
                        vxod_cfg(8).group = cfg_bits(d1)
                        vxod_cfg(9).group = cfg_bits(d0)
                    Case SMS_ARM_DISARM_W
                        For j = 0 To 7
                            owner_cfg(j).sms_arm = cfg_bits(d1)(j)
                            owner_cfg(j).sms_disarm = cfg_bits(d0)(j)
                        Next
                    Case SMS_RING_W
                        For j = 0 To 7
                            owner_cfg(j).all_sms = cfg_bits(d1)(j)
                            owner_cfg(j).ring = cfg_bits(d0)(j)
                        Next
                    Case ANSWER_ARM_PARAMETER_W
                        For j = 0 To 7
                            owner_cfg(j).answer = cfg_bits(d1)(j)
                        Next
                        ' The low nibble gives the RS-485 delay index and the high nibble the
                        ' 1-Wire delay index. For example, d0 = &H23 gives 3 and 2.
                        ComboBox_485_arm_delay.SelectedIndex = d0 And 15
                        ComboBox_1W_arm_delay.SelectedIndex = d0 \ 16
                    Case RADIO_1_2_GROUP_W To RADIO_15_16_GROUP_W
                        radio_cfg((key - RADIO_1_2_GROUP_W) * 2).group = cfg_bits(d1)
                        radio_cfg((key - RADIO_1_2_GROUP_W) * 2 + 1).group = cfg_bits(d0)
                    ' Two words per radio, so a full radio code is 8 hex digits.
                    Case RADIO_1_W1 To RADIO_16_W2
                        i = (key - RADIO_1_W1) \ 2
                        radio_cfg(i).code = radio_cfg(i).code & d1.ToString("X2") & d0.ToString("X2")
                    Case DS1820_1_2_T_NAGREV_W To DS1820_7_8_T_NAGREV_W
                        termo_cfg((key - DS1820_1_2_T_NAGREV_W) * 2).Tn = cfg_tn(d1)
                        termo_cfg((key - DS1820_1_2_T_NAGREV_W) * 2 + 1).Tn = cfg_tn(d0)
                    Case RADIO_1_2_T_NAGREV_W To RADIO_15_16_T_NAGREV_W
                        radio_cfg((key - RADIO_1_2_T_NAGREV_W) * 2).Tn = cfg_tn(d1)
                        radio_cfg((key - RADIO_1_2_T_NAGREV_W) * 2 + 1).Tn = cfg_tn(d0)
                    ' In each byte, bit 7 is silent, the OWNER8_PHONE_W8 mask is 24h, and the low
                    ' 6 bits are the delay from 0 to 63. For example, d1 = &H8A gives silent with
                    ' delay 10.
                    Case IN_1_2_PARAMETER_W To IN_7_8_PARAMETER_W
                        i = (key - IN_1_2_PARAMETER_W) * 2
                        vxod_cfg(i).silent = (d1 And 128) <> 0
                        vxod_cfg(i)._24h = (d1 And OWNER8_PHONE_W8) <> 0
                        vxod_cfg(i).delay = d1 And 63
                        vxod_cfg(i + 1).silent = (d0 And 128) <> 0
                        vxod_cfg(i + 1)._24h = (d0 And OWNER8_PHONE_W8) <> 0
                        vxod_cfg(i + 1).delay = d0 And 63
                    Case RADIO_1_2_PARAMETER_W To RADIO_15_16_PARAMETER_W
                        i = (key - RADIO_1_2_PARAMETER_W) * 2
                        radio_cfg(i).silent = (d1 And 128) <> 0
                        radio_cfg(i)._24h = (d1 And OWNER8_PHONE_W8) <> 0
                        radio_cfg(i).delay = d1 And 63
                        radio_cfg(i + 1).silent = (d0 And 128) <> 0
                        radio_cfg(i + 1)._24h = (d0 And OWNER8_PHONE_W8) <> 0
                        radio_cfg(i + 1).delay = d0 And 63
                    Case IN_1_2_GROUP_W To IN_7_8_GROUP_W
                        vxod_cfg((key - IN_1_2_GROUP_W) * 2).group = cfg_bits(d1)
                        vxod_cfg((key - IN_1_2_GROUP_W) * 2 + 1).group = cfg_bits(d0)
                End Select
                ' The scan moves on one record at a time, so a misaligned image is read at the
                ' wrong fields rather than skipped.
                adr = adr + 4
            End While
            ' The code and port are assigned only after the scan. With no matching records, both
            ' boxes become empty.
            TextBox_code.Text = code
            TextBox_port.Text = port_text
        Catch ex As Exception
            ' A failure stops the load at that point. Fields not reached keep the defaults from
            ' set_default, and Config stays the loaded image.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Bit 0 is the least significant. For example, Config(adr) = &amp;H24 with k = 2 gives True.
    ''' </summary>
    Private Function cfg_bit(ByVal adr As Integer, ByVal k As Integer) As Boolean
        Return ((Config(adr) >> k) And 1) = 1
    End Function

    ''' <summary>
    ''' Element k is bit k, and only the lowest 8 bits are read. For example, 5 gives True at 0 and
    ''' 2.
    ''' </summary>
    Private Function cfg_bits(ByVal b As Integer) As Boolean()
        Dim bits(7) As Boolean
        For k As Integer = 0 To 7
            bits(k) = ((b >> k) And 1) = 1
        Next
        Return bits
    End Function

    ''' <summary>
    ''' At least eight boxes must be passed. Box k takes bit k.
    ''' </summary>
    Private Sub set_checks(ByVal b As Integer, ByVal ParamArray boxes As CheckBox())
        For k As Integer = 0 To 7
            boxes(k).Checked = ((b >> k) And 1) = 1
        Next
    End Sub

    ''' <summary>
    ''' The characters from adr up to the terminator, and never more than len bytes.
    ''' </summary>
    Private Function cfg_text(ByVal adr As Integer, ByVal len As Integer, ByVal terminator As Integer) As String
        ' Reading stops at the terminator or at 0, whichever comes first, and never goes past len
        ' bytes. For example, bytes 65, 66, 0 give "AB". Chr maps values above 127 through the
        ' current ANSI code page.
        Dim s As String = ""
        For k As Integer = adr To adr + len - 1
            If Config(k) = terminator Or Config(k) = 0 Then Exit For
            s = s & Chr(Config(k))
        Next
        Return s
    End Function

    ' Low byte at adr, high byte at adr + 1.
    Private Function cfg_word(ByVal adr As Integer) As Integer
        ' For example, bytes &H2C and &H01 give 300.
        Return Config(adr) + 256 * Config(adr + 1)
    End Function

    ' The inverse of CInt(4095 * V / 328), exact for whole numbers.
    Private Function cfg_volt(ByVal adr As Integer) As Integer
        ' For example, a stored 1248 gives Round(99.96) = 100, and CInt(4095 * 100 / 328) is 1248
        ' again.
        Return CInt(Math.Round(cfg_word(adr) * 328 / 4095))
    End Function

    ''' <summary>
    ''' Values 128-255 are read as negative. For example, 200 becomes -56.
    ''' </summary>
    Private Function cfg_s8(ByVal b As Integer) As Integer
        If b > 127 Then Return b - 256
        Return b
    End Function

    ' Tn "off" (DS1820_8_MIN_MAX_W) is stored as &H80.
    Private Function cfg_tn(ByVal b As Integer) As Integer
        ' Without this check, &H80 would read as -128.
        If b = &H80 Then Return DS1820_8_MIN_MAX_W
        Return cfg_s8(b)
    End Function

    ''' <summary>
    ''' Takes each chunk of the modem's stream and hands every complete state report, the text
    ''' between "{" and "}", to RefreshGUI, as the TCP path does. A report split across chunks is
    ''' kept until its end arrives.
    ''' </summary>
    Private Sub Monitoring_oko(ByVal data As String)
        Dim start, finish As Integer
        ' The new chunk joins whatever unfinished tail the last call kept.
        monitoring_text = monitoring_text & data
        start = monitoring_text.IndexOf("{")
        While start >= 0
            ' The search starts at the current "{". If no "}" follows yet, the loop stops and the
            ' partial report waits for more data.
            finish = monitoring_text.IndexOf("}", start)
            If finish < 0 Then Exit While
            ' Stepping back to the last "{" before the "}" drops an opening brace that was never
            ' closed. For example, "x{ab{cd}e" hands on "cd" and keeps "e".
            start = monitoring_text.LastIndexOf("{", finish)
            ' An empty pair "{}" hands on an empty string.
            RefreshGUI(monitoring_text.Substring(start + 1, finish - start - 1))
            monitoring_text = monitoring_text.Substring(finish + 1)
            start = monitoring_text.IndexOf("{")
        End While
        ' Text with no "{" left is thrown away. Otherwise the tail from the "{" is kept for the
        ' next call.
        If start < 0 Then monitoring_text = "" Else monitoring_text = monitoring_text.Substring(start)
    End Sub
    ''' <summary>
    ''' Between calls this holds either an empty string or text that starts with "{".
    ''' </summary>
    Private monitoring_text As String = ""

    ''' <summary>
    ''' Appends a received report as one line to the log file File_Name_log.
    ''' </summary>
    Private Sub AppendLog(ByVal data As String)
        ' Each call opens the file for append, creating it if missing, and closes it again. Any IO
        ' error goes to the caller, since nothing here catches it.
        Using writer As New IO.StreamWriter(File_Name_log, True, System.Text.Encoding.UTF8)
            writer.WriteLine(data)
        End Using
    End Sub
End Class
