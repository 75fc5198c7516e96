' Turns one comma-separated status line from a device into the form's display. RefreshGUI first
' logs and timestamps the line. It goes on only when the first field equals the IMEI in
' TextBox_imei, then picks one of four message layouts from marker fields and decodes that
' layout's hex fields into local flags and strings. One shared block then paints the arming,
' mains, input, tamper, output, temperature, GSM and voltage labels from those locals, so any
' value a layout does not fill shows its default. The same pass finishes pending upload or
' download steps through the form's flags, shows radio sensor events and calls the plotting
' helpers for the extra boards.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' data is split on every comma with no trimming, so the field positions below are plain array
    ''' indexes. Any exception from a short field, a bad hex digit or an index past the end lands in
    ''' the Catch, which reports it and leaves the labels already set in this call as they are.
    ''' </summary>
    Private Sub RefreshGUI(ByVal data As String)
        Try
            Dim gsmLevel As Integer
            Dim arr() As String
            arr = Split(data, ",")
            Dim received_data_type As Integer
            received_data_type = 0
            ' These two steps run before the IMEI check, so every line is logged and timestamped,
            ' including one from another device.
            Label_current_data.Text = "Время получения данных от прибора: " & Now.ToString("dd/MM/yy HH:mm:ss")
            AppendLog(data)
            ' Equals here is case-sensitive. A line whose first field differs from
            ' TextBox_imei.Text gets nothing beyond the log and the time label.
            If (TextBox_imei.Text.Equals(arr(0))) Then
                ' received_data_type stays 0 unless a marker matches. It is 1 for "OKO-S2" in
                ' field 6, or 2 for one of six model names at index devision. Otherwise it is 3
                ' when field 0 starts with "UD" and 4 when field 16 starts with "5."; the 4 test
                ' runs second, so 4 wins if both match. Type 0 skips all display work.
                If (arr.Length > 6) Then
                    If (arr(6).Equals("OKO-S2")) Then
                        received_data_type = 1
                    Else
                        ' The combo index follows the order of these checks, PRO through EX as 0
                        ' to 5. It is set before the type is chosen, and it later decides whether
                        ' the ACC voltage is shown.
                        If (arr.Length > devision) Then
                            If (arr(devision).Equals("OKO-PRO")) Then ComboBox_device_type.SelectedIndex = 0
                            If (arr(devision).Equals("OKO-U2")) Then ComboBox_device_type.SelectedIndex = 1
                            If (arr(devision).Equals("OKO-7S")) Then ComboBox_device_type.SelectedIndex = 2
                            If (arr(devision).Equals("OKO-PRO-X")) Then ComboBox_device_type.SelectedIndex = 3
                            If (arr(devision).Equals("OKO-BL")) Then ComboBox_device_type.SelectedIndex = 4
                            If (arr(devision).Equals("OKO-EX")) Then ComboBox_device_type.SelectedIndex = 5

                            ' Only these six names give type 2. Any other value at devision falls
                            ' through to the "UD" and "5." tests.
                            If (arr(devision).Equals("OKO-PRO-X") Or arr(devision).Equals("OKO-PRO") Or arr(devision).Equals("OKO-U2") Or arr(devision).Equals("OKO-7S") Or arr(devision).Equals("OKO-BL") Or arr(devision).Equals("OKO-EX")) Then
                                received_data_type = 2
                            Else
                                ' The Length > 1 guards keep Substring(0, 2) from throwing on a
                                ' one-character field.
                                If (arr.Length > 16) Then
                                    If (arr(0).Length > 1) Then
                                        If (arr(0).Substring(0, 2).Equals("UD")) Then received_data_type = 3
                                    End If
                                    If (arr(16).Length > 1) Then
                                        If (arr(16).Substring(0, 2).Equals("5.")) Then received_data_type = 4
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Every local below starts at an empty value (False, "", 0, or "80" temperature
                ' slots). A layout that lacks a field still yields a defined display.
                If (received_data_type = 1 Or received_data_type = 2 Or received_data_type = 3 Or received_data_type = 4) Then
                    Dim power_220_is_on As Boolean = False
                    Dim accum_is_on As Boolean = False
                    Dim tamper_is_no As Boolean = False
                    Dim nogroup1_is_on As Boolean = False
                    Dim power_ext0_is_on As Boolean = False

                    Dim alarm_group As String = ""
                    ' Arrays declared with upper bound 8 have nine slots. Only slots 0 to 7 are
                    ' read, and slot 0 is input or output 1.
                    Dim vxod_alarm(8) As Boolean
                    Dim kz_alarm(8) As Boolean
                    Dim brk_alarm(8) As Boolean
                    Dim output_is_on(8) As Boolean

                    Dim bits8 As String = ""
                    Dim states As Integer = 200
                    ' Only type 2 carries temperatures. The others show every sensor as "80", no reading.
                    Dim termo_data As String = "8080808080808080"
                    Dim gsm As Integer = 0

                    Dim adc1 As String = ""
                    Dim adc2 As String = ""

                    Dim not_used As String = ""

                    Dim tamper_kb1_state As String = ""
                    Dim tamper_kb1_norma As String = ""
                    Dim tamper_kb2_state As String = ""
                    Dim termo1state As String = ""
                    Dim termo2state As String = ""
                    Dim termo3state As String = ""
                    Dim termo4state As String = ""
                    Dim termo5state As String = ""
                    Dim termo6state As String = ""
                    Dim termo7state As String = ""
                    Dim termo8state As String = ""
                    Dim expkb1state As String = ""
                    Dim expkb2state As String = ""
                    Dim expkb3state As String = ""
                    Dim expkb4state As String = ""

                    ' Type 4 reads only this field and sets no flags, so its labels below show the
                    ' False and empty defaults. Convert.ToInt32 with base 16 throws
                    ' FormatException on a non-hex field, which goes to the Catch.
                    If (received_data_type = 4) Then
                        states = Convert.ToInt32(arr(IButton_max), 16)
                    Else
                        If (received_data_type = 3) Then
                            states = Convert.ToInt32(arr(1), 16)
                        Else
                            states = 300 + Convert.ToInt32(arr(1), 16)
                        End If
                    End If
                    ' The code reads the hex_8bits result as a string of at least eight
                    ' characters. Each single "0" or "1" becomes a Boolean through VB's implicit
                    ' String-to-Boolean conversion: "1" gives True and "0" gives False.
                    If (received_data_type = 1) Then
                        bits8 = hex_8bits(arr(2))
                        ' Type 1 packs everything into field 2. Character 1 is armed, 2 and 3 are
                        ' outputs 2 and 1, 4 is tamper, 5 is mains, and 6 and 7 are inputs 2 and
                        ' 1. power_ext0_is_on ends up equal to character 4 itself, and it drives
                        ' the tamper label below.
                        accum_is_on = bits8.Substring(1, 1)
                        output_is_on(1) = bits8.Substring(2, 1)
                        output_is_on(0) = bits8.Substring(3, 1)
                        tamper_is_no = Not CBool(bits8.Substring(4, 1))
                        power_ext0_is_on = Not tamper_is_no
                        power_220_is_on = bits8.Substring(5, 1)
                        vxod_alarm(1) = bits8.Substring(6, 1)
                        vxod_alarm(0) = bits8.Substring(7, 1)
                    End If
                    If (received_data_type = 2) Then
                        ' Characters 3-4 of field 2 hold the armed groups; "00" means disarmed and
                        ' leaves alarm_group empty. Otherwise character 7 maps to group 1, up to
                        ' character 0 for group 8. For example, the bit string "00000101" gives
                        ' "1,3,". Group 8 is the only one added without a trailing comma.
                        If (Not arr(2).Substring(2, 2).Equals("00")) Then
                            accum_is_on = True
                            bits8 = hex_8bits(arr(2).Substring(2, 2))
                            If (bits8.Substring(7, 1).Equals("1")) Then alarm_group = alarm_group & "1,"
                            If (bits8.Substring(6, 1).Equals("1")) Then alarm_group = alarm_group & "2,"
                            If (bits8.Substring(5, 1).Equals("1")) Then alarm_group = alarm_group & "3,"
                            If (bits8.Substring(4, 1).Equals("1")) Then alarm_group = alarm_group & "4,"
                            If (bits8.Substring(3, 1).Equals("1")) Then alarm_group = alarm_group & "5,"
                            If (bits8.Substring(2, 1).Equals("1")) Then alarm_group = alarm_group & "6,"
                            If (bits8.Substring(1, 1).Equals("1")) Then alarm_group = alarm_group & "7,"
                            If (bits8.Substring(0, 1).Equals("1")) Then alarm_group = alarm_group & "8"
                        End If


                        ' Field 3 needs at least eight characters: 0-1 status flags, 2-3 input
                        ' alarms, 4-5 line breaks and 6-7 short circuits. In each byte, character
                        ' 7 goes to slot 0 (input 1) and character 0 to slot 7.
                        bits8 = hex_8bits(arr(3).Substring(2, 2))
                        vxod_alarm(7) = bits8.Substring(0, 1)
                        vxod_alarm(6) = bits8.Substring(1, 1)
                        vxod_alarm(5) = bits8.Substring(2, 1)
                        vxod_alarm(4) = bits8.Substring(3, 1)
                        vxod_alarm(3) = bits8.Substring(4, 1)
                        vxod_alarm(2) = bits8.Substring(5, 1)
                        vxod_alarm(1) = bits8.Substring(6, 1)
                        vxod_alarm(0) = bits8.Substring(7, 1)

                        bits8 = hex_8bits(arr(3).Substring(4, 2)) 'BRK - obriv
                        brk_alarm(7) = bits8.Substring(0, 1)
                        brk_alarm(6) = bits8.Substring(1, 1)
                        brk_alarm(5) = bits8.Substring(2, 1)
                        brk_alarm(4) = bits8.Substring(3, 1)
                        brk_alarm(3) = bits8.Substring(4, 1)
                        brk_alarm(2) = bits8.Substring(5, 1)
                        brk_alarm(1) = bits8.Substring(6, 1)
                        brk_alarm(0) = bits8.Substring(7, 1)

                        bits8 = hex_8bits(arr(3).Substring(6, 2)) 'KZ
                        kz_alarm(7) = bits8.Substring(0, 1)
                        kz_alarm(6) = bits8.Substring(1, 1)
                        kz_alarm(5) = bits8.Substring(2, 1)
                        kz_alarm(4) = bits8.Substring(3, 1)
                        kz_alarm(3) = bits8.Substring(4, 1)
                        kz_alarm(2) = bits8.Substring(5, 1)
                        kz_alarm(1) = bits8.Substring(6, 1)
                        kz_alarm(0) = bits8.Substring(7, 1)

                        bits8 = hex_8bits(arr(3).Substring(0, 2))
                        ' Characters 2 and 4 are inverted, so a "0" there sets nogroup1_is_on or
                        ' tamper_is_no. Either one switches the mains label to its low-battery
                        ' warning when mains is off.
                        nogroup1_is_on = Not CBool(bits8.Substring(2, 1))
                        tamper_is_no = Not CBool(bits8.Substring(4, 1))
                        power_220_is_on = bits8.Substring(5, 1)
                        ' In type 2 this bit, not tamper_is_no, drives the tamper label further
                        ' down, and tamper_is_no only feeds the low-battery warning on the mains
                        ' label.
                        power_ext0_is_on = bits8.Substring(3, 1)

                        ' Outputs come from characters 3-4 of field 4, in the same reversed order
                        ' as the inputs.
                        bits8 = hex_8bits(arr(4).Substring(2, 2))
                        output_is_on(7) = bits8.Substring(0, 1)
                        output_is_on(6) = bits8.Substring(1, 1)
                        output_is_on(5) = bits8.Substring(2, 1)
                        output_is_on(4) = bits8.Substring(3, 1)
                        output_is_on(3) = bits8.Substring(4, 1)
                        output_is_on(2) = bits8.Substring(5, 1)
                        output_is_on(1) = bits8.Substring(6, 1)
                        output_is_on(0) = bits8.Substring(7, 1)

                        ' Field 5 is the signal value in hex, so "14" gives 20. Only type 2 sets
                        ' gsm, so the other layouts show the zero case.
                        gsm = Convert.ToInt32(arr(5), 16)

                        ' Field 6 holds eight two-character temperature slots, read further down.
                        termo_data = arr(6)

                        ' Field 8 is a run of four-hex-digit readings: supply at 0, ACC at 4, ADC1
                        ' at 8, ADC2 at offset IButton_max and ADC3 at 16. All of them are scaled
                        ' in the voltage block further down.
                        adc1 = arr(8).Substring(0, 4)
                        adc2 = arr(8).Substring(4, 4)

                        ' Trailing fields are optional. Each group is read only when the array is
                        ' longer than its named constant. A shorter line leaves those strings
                        ' empty, and the length checks near the end then skip their displays.
                        If (arr.Length > TAMPER_KB1_ALARM_EVENT) Then
                            termo1state = arr(20)
                            termo2state = arr(21)
                            termo3state = arr(22)
                            termo4state = arr(23)
                            termo5state = arr(24)
                            termo6state = arr(25)
                            termo7state = arr(26)
                            termo8state = arr(27)
                        End If
                        If (arr.Length > TAMPER_KB2_ALARM_EVENT) Then
                            tamper_kb1_state = arr(TAMPER_KB1_ALARM_EVENT)
                            tamper_kb1_norma = arr(TAMPER_KB1_NORMA_EVENT)
                        End If
                        If (arr.Length > EXT_POWER_ON_EVENT) Then
                            tamper_kb2_state = arr(TAMPER_KB2_ALARM_EVENT)
                            expkb1state = arr(31)
                            expkb2state = arr(32)
                            expkb3state = arr(DISARMED_EVENT)
                        End If
                        If (arr.Length > EXT_POWER_OFF_EVENT) Then
                            expkb4state = arr(EXT_POWER_ON_EVENT)
                        End If

                        If (arr.Length > MAIN_POWER_LOW_EVENT) Then
                            not_used = arr(EXT_POWER_OFF_EVENT)
                        End If

                        ' SWchecked is form state. The version label is filled from the first
                        ' type-2 line only and is not refreshed by later lines.
                        If (Not SWchecked) Then
                            SWchecked = True
                            HW = arr(devision)
                            SW = arr(9)
                            IMEI = arr(0)
                            Label_version.Text = "HW: " & HW & ", IMEI: " & IMEI & ", SW: " & SW
                        End If
                    End If
                    ' Type 3 uses field 2 for power and outputs 1-3, and field 3 for inputs 1-4.
                    ' Unlike types 1 and 2, tamper_is_no takes character 2 without inversion, and
                    ' power_ext0_is_on is its opposite.
                    If (received_data_type = 3) Then
                        bits8 = hex_8bits(arr(2))
                        accum_is_on = bits8.Substring(0, 1)
                        power_220_is_on = bits8.Substring(1, 1)
                        tamper_is_no = bits8.Substring(2, 1)
                        power_ext0_is_on = Not tamper_is_no
                        output_is_on(0) = bits8.Substring(5, 1)
                        output_is_on(1) = bits8.Substring(6, 1)
                        output_is_on(2) = bits8.Substring(7, 1)

                        bits8 = hex_8bits(arr(3)) 'vxod1
                        vxod_alarm(3) = bits8.Substring(4, 1)
                        vxod_alarm(2) = bits8.Substring(5, 1)
                        vxod_alarm(1) = bits8.Substring(6, 1)
                        vxod_alarm(0) = bits8.Substring(7, 1)
                    End If
                    ' alarm_group is filled only for type 2, so the other layouts show the armed
                    ' text with no group list.
                    If (accum_is_on) Then
                        Label_ohrana_state.Text = "Охрана: ВКЛ, группы: " & alarm_group
                        Label_ohrana_state.BackColor = Color.LightGreen
                    Else
                        Label_ohrana_state.Text = "Охрана: выкл"
                        Label_ohrana_state.BackColor = Color.Yellow
                    End If

                    ' With mains off, either tamper_is_no or nogroup1_is_on raises the pink off
                    ' state to the red low-battery state. With mains on, both are ignored.
                    If (power_220_is_on) Then
                        Label_220_state.Text = "220В: ВКЛ"
                        Label_220_state.BackColor = Color.LightGreen
                    Else
                        Label_220_state.Text = "220В: ВЫКЛ"
                        Label_220_state.BackColor = Color.LightPink
                        If (tamper_is_no Or nogroup1_is_on) Then
                            Label_220_state.Text = "220В: ВЫКЛ, РАЗРЯД АКБ"
                            Label_220_state.BackColor = Color.Red
                        End If
                    End If
                    ' Input labels take their normal and alarm texts from vxod_cfg, where indexes
                    ' 0-7 stand for inputs 1-8.
                    If (vxod_alarm(0)) Then
                        Label_input_1_state.Text = vxod_cfg(0).vxod_no
                        Label_input_1_state.BackColor = Color.Red
                    Else
                        Label_input_1_state.Text = vxod_cfg(0).vxod_ok
                        Label_input_1_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(1)) Then
                        Label_input_2_state.Text = vxod_cfg(1).vxod_no
                        Label_input_2_state.BackColor = Color.Red
                    Else
                        Label_input_2_state.Text = vxod_cfg(1).vxod_ok
                        Label_input_2_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(2)) Then
                        Label_input_3_state.Text = vxod_cfg(2).vxod_no
                        Label_input_3_state.BackColor = Color.Red
                    Else
                        Label_input_3_state.Text = vxod_cfg(2).vxod_ok
                        Label_input_3_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(3)) Then
                        Label_input_4_state.Text = vxod_cfg(3).vxod_no
                        Label_input_4_state.BackColor = Color.Red
                    Else
                        Label_input_4_state.Text = vxod_cfg(3).vxod_ok
                        Label_input_4_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(4)) Then
                        Label_input_5_state.Text = vxod_cfg(4).vxod_no
                        Label_input_5_state.BackColor = Color.Red
                    Else
                        Label_input_5_state.Text = vxod_cfg(4).vxod_ok
                        Label_input_5_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(5)) Then
                        Label_input_6_state.Text = vxod_cfg(5).vxod_no
                        Label_input_6_state.BackColor = Color.Red
                    Else
                        Label_input_6_state.Text = vxod_cfg(5).vxod_ok
                        Label_input_6_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(6)) Then
                        Label_input_7_state.Text = vxod_cfg(6).vxod_no
                        Label_input_7_state.BackColor = Color.Red
                    Else
                        Label_input_7_state.Text = vxod_cfg(6).vxod_ok
                        Label_input_7_state.BackColor = Color.LightGreen
                    End If
                    If (vxod_alarm(7)) Then
                        Label_input_8_state.Text = vxod_cfg(7).vxod_no
                        Label_input_8_state.BackColor = Color.Red
                    Else
                        Label_input_8_state.Text = vxod_cfg(7).vxod_ok
                        Label_input_8_state.BackColor = Color.LightGreen
                    End If

                    ' These checks run after the alarm colouring. A short circuit or break turns
                    ' the label pink even when the input is in alarm. With both flags set, the
                    ' text ends with " KZ OBRIV".
                    If (kz_alarm(0)) Then
                        Label_input_1_state.Text = Label_input_1_state.Text & " KZ"
                        Label_input_1_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(0)) Then
                        Label_input_1_state.Text = Label_input_1_state.Text & " OBRIV"
                        Label_input_1_state.BackColor = Color.LightPink
                    End If
                    If (kz_alarm(1)) Then
                        Label_input_2_state.Text = Label_input_2_state.Text & " KZ"
                        Label_input_2_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(1)) Then
                        Label_input_2_state.Text = Label_input_2_state.Text & " OBRIV"
                        Label_input_2_state.BackColor = Color.LightPink
                    End If

                    If (kz_alarm(2)) Then
                        Label_input_3_state.Text = Label_input_3_state.Text & " KZ"
                        Label_input_3_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(2)) Then
                        Label_input_3_state.Text = Label_input_3_state.Text & " OBRIV"
                        Label_input_3_state.BackColor = Color.LightPink
                    End If

                    If (kz_alarm(3)) Then
                        Label_input_4_state.Text = Label_input_4_state.Text & " KZ"
                        Label_input_4_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(3)) Then
                        Label_input_4_state.Text = Label_input_4_state.Text & " OBRIV"
                        Label_input_4_state.BackColor = Color.LightPink
                    End If

                    If (kz_alarm(4)) Then
                        Label_input_5_state.Text = Label_input_5_state.Text & " KZ"
                        Label_input_5_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(4)) Then
                        Label_input_5_state.Text = Label_input_5_state.Text & " OBRIV"
                        Label_input_5_state.BackColor = Color.LightPink
                    End If
                    If (kz_alarm(5)) Then
                        Label_input_6_state.Text = Label_input_6_state.Text & " KZ"
                        Label_input_6_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(5)) Then
                        Label_input_6_state.Text = Label_input_6_state.Text & " OBRIV"
                        Label_input_6_state.BackColor = Color.LightPink
                    End If

                    If (kz_alarm(6)) Then
                        Label_input_7_state.Text = Label_input_7_state.Text & " KZ"
                        Label_input_7_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(6)) Then
                        Label_input_7_state.Text = Label_input_7_state.Text & " OBRIV"
                        Label_input_7_state.BackColor = Color.LightPink
                    End If

                    If (kz_alarm(7)) Then
                        Label_input_8_state.Text = Label_input_8_state.Text & " KZ"
                        Label_input_8_state.BackColor = Color.LightPink
                    End If
                    If (brk_alarm(7)) Then
                        Label_input_8_state.Text = Label_input_8_state.Text & " OBRIV"
                        Label_input_8_state.BackColor = Color.LightPink
                    End If

                    ' A False power_ext0_is_on means a tamper alarm. Its source bit differs per
                    ' layout, as set above.
                    If (Not power_ext0_is_on) Then
                        Label_tamper_state.Text = "Тампер: ТРЕВОГА"
                        Label_tamper_state.BackColor = Color.Red
                    Else
                        Label_tamper_state.Text = "Тампер: НОРМА"
                        Label_tamper_state.BackColor = Color.LightGreen
                    End If

                    ' Outputs that a layout does not decode stay False and show as off on white.
                    If (output_is_on(0)) Then
                        Label_output_1_state.Text = "Выход-1: ВКЛ"
                        Label_output_1_state.BackColor = Color.LightGreen
                    Else
                        Label_output_1_state.Text = "Выход-1: выкл"
                        Label_output_1_state.BackColor = Color.White
                    End If

                    If (output_is_on(1)) Then
                        Label_output_2_state.Text = "Выход-2: ВКЛ"
                        Label_output_2_state.BackColor = Color.LightGreen
                    Else
                        Label_output_2_state.Text = "Выход-2: выкл"
                        Label_output_2_state.BackColor = Color.White
                    End If

                    If (output_is_on(2)) Then
                        Label_output_3_state.Text = "Выход-3: ВКЛ"
                        Label_output_3_state.BackColor = Color.LightGreen
                    Else
                        Label_output_3_state.Text = "Выход-3: выкл"
                        Label_output_3_state.BackColor = Color.White
                    End If

                    If (output_is_on(3)) Then
                        Label_output_4_state.Text = "Выход-4: ВКЛ"
                        Label_output_4_state.BackColor = Color.LightGreen
                    Else
                        Label_output_4_state.Text = "Выход-4: выкл"
                        Label_output_4_state.BackColor = Color.White
                    End If

                    If (output_is_on(4)) Then
                        Label_output_5_state.Text = "Выход-5: ВКЛ"
                        Label_output_5_state.BackColor = Color.LightGreen
                    Else
                        Label_output_5_state.Text = "Выход-5: выкл"
                        Label_output_5_state.BackColor = Color.White
                    End If

                    If (output_is_on(5)) Then
                        Label_output_6_state.Text = "Выход-6: ВКЛ"
                        Label_output_6_state.BackColor = Color.LightGreen
                    Else
                        Label_output_6_state.Text = "Выход-6: выкл"
                        Label_output_6_state.BackColor = Color.White
                    End If

                    If (output_is_on(6)) Then
                        Label_output_7_state.Text = "Выход-7: ВКЛ"
                        Label_output_7_state.BackColor = Color.LightGreen
                    Else
                        Label_output_7_state.Text = "Выход-7: выкл"
                        Label_output_7_state.BackColor = Color.White
                    End If
                    If (output_is_on(7)) Then
                        Label_output_8_state.Text = "Выход-8: ВКЛ"
                        Label_output_8_state.BackColor = Color.LightGreen
                    Else
                        Label_output_8_state.Text = "Выход-8: выкл"
                        Label_output_8_state.BackColor = Color.White
                    End If

                    ' expkb4state is drawn only when its length reaches IButton_max. Shorter
                    ' strings, including the empty default, are skipped.
                    If (Not (expkb4state.Length < IButton_max)) Then plot_ext0_board(expkb4state)
                    ' Mid is 1-based, so the slots start at characters 1, 3, 5 and so on up to 15.
                    ' A slot equal to "80" shows only the sensor name, and any other pair goes to
                    ' Calc_T. Layouts other than type 2 keep the all-"80" default, so every
                    ' temperature label shows just its name.
                    If (Not Mid(termo_data, 1, 2).Equals("80")) Then
                        Label_termo_1_state.Text = termo_cfg(0).name & ": " & Calc_T(Mid(termo_data, 1, 2))
                    Else
                        Label_termo_1_state.Text = termo_cfg(0).name
                    End If
                    If (Not Mid(termo_data, 3, 2).Equals("80")) Then
                        Label_termo_2_state.Text = termo_cfg(1).name & ": " & Calc_T(Mid(termo_data, 3, 2))
                    Else
                        Label_termo_2_state.Text = termo_cfg(1).name
                    End If
                    If (Not Mid(termo_data, 5, 2).Equals("80")) Then
                        Label_termo_3_state.Text = termo_cfg(2).name & ": " & Calc_T(Mid(termo_data, 5, 2))
                    Else
                        Label_termo_3_state.Text = termo_cfg(2).name
                    End If
                    If (Not Mid(termo_data, 7, 2).Equals("80")) Then
                        Label_termo_4_state.Text = termo_cfg(3).name & ": " & Calc_T(Mid(termo_data, 7, 2))
                    Else
                        Label_termo_4_state.Text = termo_cfg(3).name
                    End If

                    If (Not Mid(termo_data, 9, 2).Equals("80")) Then
                        Label_termo_5_state.Text = termo_cfg(4).name & ": " & Calc_T(Mid(termo_data, 9, 2))
                    Else
                        Label_termo_5_state.Text = termo_cfg(4).name
                    End If
                    If (Not Mid(termo_data, 11, 2).Equals("80")) Then
                        Label_termo_6_state.Text = termo_cfg(5).name & ": " & Calc_T(Mid(termo_data, 11, 2))
                    Else
                        Label_termo_6_state.Text = termo_cfg(5).name
                    End If
                    If (Not Mid(termo_data, 13, 2).Equals("80")) Then
                        Label_termo_7_state.Text = termo_cfg(6).name & ": " & Calc_T(Mid(termo_data, 13, 2))
                    Else
                        Label_termo_7_state.Text = termo_cfg(6).name
                    End If
                    If (Not Mid(termo_data, 15, 2).Equals("80")) Then
                        Label_termo_8_state.Text = termo_cfg(7).name & ": " & Calc_T(Mid(termo_data, 15, 2))
                    Else
                        Label_termo_8_state.Text = termo_cfg(7).name
                    End If
                    ' Both GSM labels get the same text. Above 17 is high, 10-17 medium, 1-9 low,
                    ' and 0 or less no network. The dBm value is gsm*2 - 110, so 20 gives -70 and
                    ' 0 gives -110.
                    Label_GSM_level.Text = "Рівень GSM: "
                    Label_GSM_level_.Text = "Рівень GSM: "
                    If (gsm > 17) Then
                        Label_GSM_level.Text = Label_GSM_level.Text & "ВЫСОКИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                        Label_GSM_level_.Text = Label_GSM_level_.Text & "ВЫСОКИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                    Else
                        If (gsm > 9) Then
                            Label_GSM_level.Text = Label_GSM_level.Text & "СРЕДНИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                            Label_GSM_level_.Text = Label_GSM_level_.Text & "СРЕДНИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                        Else
                            If (gsm > 0) Then
                                Label_GSM_level.Text = Label_GSM_level.Text & "НИЗКИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                                Label_GSM_level_.Text = Label_GSM_level_.Text & "НИЗКИЙ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                            Else
                                Label_GSM_level.Text = Label_GSM_level.Text & "НЕТ СЕТИ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                                Label_GSM_level_.Text = Label_GSM_level_.Text & "НЕТ СЕТИ, RSSI=" & gsm & " ( " & (gsm * 2 - 110) & "dBm)"
                            End If
                        End If
                    End If

                    ' Each voltage is opora * 10 * raw / 0x0FFF (4095). A raw 0FFF reads exactly
                    ' ten times opora, and 0800 reads about half of that. Format rounds the result
                    ' to one decimal.
                    Dim opora_10 As Double = opora

                    Dim adc_scale As String = "0FFF"

                    If (received_data_type = 2) Then
                        Label_power.Text = "Питание прибора, В: " & Format(opora_10 * 10 * CInt("&H" & adc1) / CInt("&H" & adc_scale), "0.0")
                        ' The ACC voltage is added only when the combo index is 0 or 1, the PRO
                        ' and U2 entries chosen during classification.
                        If (Not ComboBox_device_type.SelectedIndex > 1) Then Label_power.Text = Label_power.Text & ", ACC " & Format(opora_10 * 10 * CInt("&H" & adc2) / CInt("&H" & adc_scale), "0.0")

                        Label_adc1.Text = "ADC1, В: " & Format(opora_10 * 10 * CInt("&H" & arr(8).Substring(8, 4)) / CInt("&H" & adc_scale), "0.0")
                        ' IButton_max serves here as the character offset of the ADC2 reading
                        ' inside field 8.
                        Label_adc2.Text = "ADC2, В: " & Format(opora_10 * 10 * CInt("&H" & arr(8).Substring(IButton_max, 4)) / CInt("&H" & adc_scale), "0.0")
                        Label_adc3.Text = "ADC3, В: " & Format(opora_10 * 10 * CInt("&H" & arr(8).Substring(16, 4)) / CInt("&H" & adc_scale), "0.0")
                    End If

                    ' uploadDone is set first, so a repeated "UP" line does not start the sequence
                    ' again. The field read with the marker names the server file. That file is
                    ' downloaded and then deleted through the button handlers, called directly
                    ' with DBNull.Value as sender. Afterwards Button_upload is re-enabled and
                    ' uploadClicked is cleared.
                    If (tamper_kb1_state.Equals("UP") And uploadClicked And uploadDone = False) Then
                        uploadDone = True
                        TextBox_server_file_name.Text = tamper_kb1_norma
                        Call Button_server_download_file_Click(DBNull.Value, Nothing)
                        Call Button_server_delete_file_Click(DBNull.Value, Nothing)
                        Button_upload.Enabled = True
                        uploadClicked = False
                    End If

                    ' A "DN" reply only needs the server copy deleted before the message box
                    ' reports the settings as loaded. downloadDone blocks repeats in the same way.
                    If (tamper_kb1_state.Equals("DN") And downloadClicked And downloadDone = False) Then
                        downloadDone = True
                        TextBox_server_file_name.Text = tamper_kb1_norma
                        Call Button_server_delete_file_Click(DBNull.Value, Nothing)
                        MsgBox("Настройки загружены в прибор.")
                        Button_download.Enabled = True
                        downloadClicked = False
                    End If

                    ' For radio events, tamper_kb1_norma is a hex record of at least 16
                    ' characters, read with 1-based Mid. Characters 5-6 are a temperature, 7-8 an
                    ' event code, and 15-16 a receiver number.
                    If (tamper_kb1_state.Equals("RF") And tamper_kb1_norma.Length >= 16) Then

                        ' Receiver numbers are 1-based into the 0-based radio_cfg array, so "03"
                        ' reads radio_cfg(2). "00" is shown as a foreign sensor.
                        Dim rf_num As Integer = CInt("&H" & Mid(tamper_kb1_norma, 15, 2))
                        Label_rf_data.Text = "Радиоприемник: "
                        If (rf_num > 0) Then
                            Label_rf_data.Text = Label_rf_data.Text & radio_cfg(rf_num - 1).name
                        Else
                            Label_rf_data.Text = Label_rf_data.Text & """чужой"" датчик"
                        End If

                        ' A temperature is shown only when character 8 is A or E and the pair is
                        ' not "80", the same no-reading marker used for the wired sensors.
                        If ((Mid(tamper_kb1_norma, 8, 1).Equals("A") Or Mid(tamper_kb1_norma, 8, 1).Equals("E")) And (Not Mid(tamper_kb1_norma, 5, 2).Equals("80"))) Then
                            Label_rf_data.Text = Label_rf_data.Text & ", T= " & Calc_T(Mid(tamper_kb1_norma, 5, 2))
                        End If
                        ' Codes ED and B5 mark the panic button. Otherwise, a character 8 of D
                        ' means a command whose character 7 picks disarm (7), arm (B) or partial
                        ' arm (D). Any other code is decoded bit by bit below.
                        If (Mid(tamper_kb1_norma, 7, 2).Equals("ED") Or Mid(tamper_kb1_norma, 7, 2).Equals("B5")) Then
                            Label_rf_data.Text = Label_rf_data.Text & ", ТРЕВОЖНАЯ КНОПКА"
                        Else
                            If (Mid(tamper_kb1_norma, 8, 1).Equals("D")) Then
                                If (Mid(tamper_kb1_norma, 7, 1).Equals("7")) Then Label_rf_data.Text = Label_rf_data.Text & ", СНЯТЬ С ОХРАНЫ ( ОТКРЫТЫЙ ЗАМОК )"
                                If (Mid(tamper_kb1_norma, 7, 1).Equals("B")) Then Label_rf_data.Text = Label_rf_data.Text & ", ПОСТАВИТЬ В ОХРАНУ ( ЗАКРЫТЫЙ ЗАМОК )"
                                If (Mid(tamper_kb1_norma, 7, 1).Equals("D")) Then Label_rf_data.Text = Label_rf_data.Text & ", ЧАСТИЧНАЯ ПОСТАНОВКА НА ОХРАНУ ( ДОМИК )"
                            Else
                                ' The loop writes character 7 in binary, most significant bit
                                ' first, then pads it to four digits. For example, "5" builds 1,
                                ' then 01, then 101, and is padded to "0101". A 0 in a position
                                ' gives the alarm text: position 4 (value 1) is the periodic
                                ' signal, 2 (value 4) the sensor, 1 (value 8) the tamper and 3
                                ' (value 2) the power. So "5" shows sensor normal, tamper violated
                                ' and power low. A non-hex character makes CInt throw into the
                                ' Catch.
                                Dim k2 As String = ""
                                Dim k0 As Integer = CInt("&H" & Mid(tamper_kb1_norma, 7, 1))
                                While (k0 > 0)
                                    k2 = (k0 Mod 2).ToString & k2
                                    k0 = k0 \ 2
                                End While
                                If k2.Length = 3 Then k2 = "0" & k2
                                If k2.Length = 2 Then k2 = "00" & k2
                                If k2.Length = 1 Then k2 = "000" & k2
                                If k2.Length = 0 Then k2 = "0000"
                                If (Mid(k2, 4, 1).Equals("0")) Then Label_rf_data.Text = Label_rf_data.Text & ", ПЕРИОДИЧЕСКИЙ СИГНАЛ"
                                If (Mid(k2, 2, 1).Equals("0")) Then Label_rf_data.Text = Label_rf_data.Text & ", СЕНСОР - НАРУШЕН" Else Label_rf_data.Text = Label_rf_data.Text & ", СЕНСОР - норма"
                                If (Mid(k2, 1, 1).Equals("0")) Then Label_rf_data.Text = Label_rf_data.Text & ", ТАМПЕР - НАРУШЕН" Else Label_rf_data.Text = Label_rf_data.Text & ", ТАМПЕР - норма"
                                If (Mid(k2, 3, 1).Equals("0")) Then Label_rf_data.Text = Label_rf_data.Text & ", ПИТАНИЕ - РАЗРЯД" Else Label_rf_data.Text = Label_rf_data.Text & ", ПИТАНИЕ - норма"
                            End If
                        End If
                        ' Switching Enabled off and then on restarts the timer's interval, so each
                        ' radio event gets a full period from its arrival.
                        Timer_rf_data.Enabled = False
                        Timer_rf_data.Enabled = True
                    End If

                    ' Extra-board strings shorter than eight characters, including the empty
                    ' default, are not plotted. Boards 1 to 4 come from tamper_kb2_state and
                    ' expkb1state through expkb3state.
                    If (Not (tamper_kb2_state.Length < 8)) Then plot_ext_board(1, tamper_kb2_state)
                    If (Not (expkb1state.Length < 8)) Then plot_ext_board(2, expkb1state)
                    If (Not (expkb2state.Length < 8)) Then plot_ext_board(3, expkb2state)
                    If (Not (expkb3state.Length < 8)) Then plot_ext_board(4, expkb3state)

                    If (Not (not_used.Length < 8)) Then plot_sockets(not_used)
                    ' These lines run after the temperature block. When a value of four or more
                    ' characters is present, Calc_weight's text replaces the temperature reading
                    ' on the same label.
                    If (Not (termo1state.Length < 4)) Then Label_termo_1_state.Text = termo_cfg(0).name & ": " & Calc_weight(termo1state)
                    If (Not (termo2state.Length < 4)) Then Label_termo_2_state.Text = termo_cfg(1).name & ": " & Calc_weight(termo2state)
                    If (Not (termo3state.Length < 4)) Then Label_termo_3_state.Text = termo_cfg(2).name & ": " & Calc_weight(termo3state)
                    If (Not (termo4state.Length < 4)) Then Label_termo_4_state.Text = termo_cfg(3).name & ": " & Calc_weight(termo4state)

                    If (Not (termo5state.Length < 4)) Then Label_termo_5_state.Text = termo_cfg(4).name & ": " & Calc_weight(termo5state)
                    If (Not (termo6state.Length < 4)) Then Label_termo_6_state.Text = termo_cfg(5).name & ": " & Calc_weight(termo6state)
                    If (Not (termo7state.Length < 4)) Then Label_termo_7_state.Text = termo_cfg(6).name & ": " & Calc_weight(termo7state)
                    If (Not (termo8state.Length < 4)) Then Label_termo_8_state.Text = termo_cfg(7).name & ": " & Calc_weight(termo8state)
                End If
            End If
        Catch ex As Exception
            ' ex.ToString includes the stack trace. The rest of the line is dropped, and the next
            ' call starts again from its own locals; only the form-level flags carry over.
            MessageBox.Show("Refresh GUI: " & ex.ToString)
        End Try

    End Sub
End Class
