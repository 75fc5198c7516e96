' Copies each ext0 input-settings control into ext0_vxod_cfg(sensor - 1) as the user edits it, and
' turns clicks on the input state labels into commands sent through connClient. Every settings
' handler writes to the entry that sensor selects at the moment the event fires, so sensor is
' 1-based and must already point at the entry being shown before controls are filled in code,
' since setting a control's value raises the same events. Text handlers clean their own box, and
' the stored value is always read back from the cleaned text. Type and mode choices also rewrite
' tooltips so the hints match the chosen wiring or behaviour.
Imports System.Net.NetworkInformation

Imports System.Net.Sockets
Imports System.Threading

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the selected wiring type for the current input and adjusts the extra 24-hour checkbox
    ''' and tooltips to match it. Only indices 0 to 2 change any tooltip.
    ''' </summary>
    Private Sub ComboBox_vxod_type_ext0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_type_ext0.SelectedIndexChanged
        ext0_vxod_cfg(sensor - 1).type = ComboBox_vxod_type_ext0.SelectedIndex
        ' Hidden first so that index 0, index 3 and any other index leave the checkbox hidden. Its
        ' stored kz_obriv_24h value is kept as it was, not cleared.
        CheckBox_kz_obriv_24h_ext0.Visible = False
        If (ComboBox_vxod_type_ext0.SelectedIndex = 0) Then
            ' Index 0 hint: alarm contacts wired straight to the loop with no resistor. The
            ' checkbox's own tooltip is left unchanged here.
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика. Тревожные контакты датчика подключаются напрямую к шлейфу (без резистора)")

        End If
        ' Index 1 hint: a 3 kOhm resistor in series with the contacts, so a short circuit can also
        ' be detected. The checkbox is relabelled for 24-hour short-circuit monitoring, which
        ' reports whether the sensor's group is armed or disarmed.
        If (ComboBox_vxod_type_ext0.SelectedIndex = 1) Then
            CheckBox_kz_obriv_24h_ext0.Visible = True
            CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h_ext0, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм.")
        End If
        ' Index 2 hint: 3 kOhm in series plus 2 kOhm across the contacts, so both short circuit
        ' and open loop are detected. The checkbox is relabelled to cover both faults.
        If (ComboBox_vxod_type_ext0.SelectedIndex = 2) Then
            CheckBox_kz_obriv_24h_ext0.Visible = True
            CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h_ext0, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно тревожным контактам датчика устанавливается резистор номиналом 2кОм.")
        End If
        ' Index 3 only stores the type; the combo keeps whatever tooltip the previous selection
        ' set.
        If (ComboBox_vxod_type_ext0.SelectedIndex = 3) Then
        End If
    End Sub

    ''' <summary>
    ''' Stores the 24-hour fault-monitoring flag whether or not the checkbox is currently visible.
    ''' </summary>
    Private Sub CheckBox_kz_obriv_24h_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_kz_obriv_24h_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h_ext0.Checked
    End Sub

    ''' <summary>
    ''' Limits the text to allowed character codes and at most 14 characters, then stores it as
    ''' vxod_ok. Any exception, including one from the cfg indexing, is shown in a message box
    ''' instead of propagating.
    ''' </summary>
    Private Sub TextBox_vxod_ok_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_ok_ext0.TextChanged
        Try
            Dim i As Integer
            Dim vxod_ok As String = TextBox_vxod_ok_ext0.Text
            Dim symbol As Integer
            Dim len_ok As Integer
            If vxod_ok <> "" Then
                len_ok = Len(vxod_ok)
                ' Runs over the original length. The first rejected character cuts the box back to
                ' the text before it. For later positions, i - 1 is beyond the shortened text, so
                ' Mid returns it whole and nothing more is cut. Example: "AB" + tab + "C" becomes
                ' "AB". Rewriting Text raises TextChanged again, and that nested run checks and
                ' stores the shortened text.
                For i = 1 To len_ok
                    If Len(vxod_ok) <> 0 Then
                        symbol = Asc(Mid(vxod_ok, i, 1))
                        ' A character passes if its code lies in &H20 to OWNER8_PHONE_W8,
                        ' PIN_CODE_W1 to &H60, or &H61 to &H7E. Codes outside all three ranges,
                        ' such as control characters below &H20, end the text.
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_ok_ext0.Text = Mid(TextBox_vxod_ok_ext0.Text, 1, i - 1)
                        End If
                    End If
                Next
                ' Length cap applied after the filter. Example: a 16-letter entry keeps its first
                ' 14 letters.
                If Len(TextBox_vxod_ok_ext0.Text) > 14 Then
                    TextBox_vxod_ok_ext0.Text = Mid(TextBox_vxod_ok_ext0.Text, 1, 14)
                End If
            End If

            ' An empty box skips the checks and stores an empty string.
            ext0_vxod_cfg(sensor - 1).vxod_ok = TextBox_vxod_ok_ext0.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_vxod_norma_event_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_norma_event_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).norma_event = CheckBox_vxod_norma_event_ext0.Checked
    End Sub

    Private Sub CheckBox_sms_vxod_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_sms_vxod_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).sms = CheckBox_sms_vxod_ext0.Checked
    End Sub

    Private Sub CheckBox_ring_vxod_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_ring_vxod_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).ring = CheckBox_ring_vxod_ext0.Checked
    End Sub

    ''' <summary>
    ''' Same character ranges, truncation and 14-character cap as the vxod_ok handler; the result
    ''' goes to vxod_no.
    ''' </summary>
    Private Sub TextBox_vxod_no_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_no_ext0.TextChanged
        Try
            Dim i As Integer
            Dim vxod_no As String = TextBox_vxod_no_ext0.Text
            Dim symbol As Integer
            Dim len_no As Integer
            If vxod_no <> "" Then
                len_no = Len(vxod_no)
                For i = 1 To len_no
                    If Len(vxod_no) <> 0 Then
                        symbol = Asc(Mid(vxod_no, i, 1))
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_no_ext0.Text = Mid(TextBox_vxod_no_ext0.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_vxod_no_ext0.Text) > 14 Then
                    TextBox_vxod_no_ext0.Text = Mid(TextBox_vxod_no_ext0.Text, 1, 14)
                End If
            End If

            ext0_vxod_cfg(sensor - 1).vxod_no = TextBox_vxod_no_ext0.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Index 1 sets invert and index 0 clears it. Any other index, including -1 when nothing is
    ''' selected, leaves the stored value unchanged.
    ''' </summary>
    Private Sub ComboBox_invert_ext0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_invert_ext0.SelectedIndexChanged
        If (ComboBox_invert_ext0.SelectedIndex = 1) Then ext0_vxod_cfg(sensor - 1).invert = True
        If (ComboBox_invert_ext0.SelectedIndex = 0) Then ext0_vxod_cfg(sensor - 1).invert = False


    End Sub


    ''' <summary>
    ''' Stores the mode index and rewrites two hints: the mode combo's tooltip and the tooltip on
    ''' the delay box and its label. The delay hint depends on the mode.
    ''' </summary>
    Private Sub ComboBox_vxod_mode_ext0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_mode_ext0.SelectedIndexChanged
        Dim delay_охранный As String = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
        Dim delay_on As String = "Установить задержку постановки на охрану этим входом."
        ' Default delay hint: the delay has no effect. It stays in place for index 1 and any index
        ' not handled below.
        Dim delay_tip As String = "Никак не влияет в этом режиме"

        ext0_vxod_cfg(sensor - 1).mode = ComboBox_vxod_mode_ext0.SelectedIndex

        If ComboBox_vxod_mode_ext0.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "Охранный вход")
            ' Index 0 (alarm input): the delay postpones the alarm notification. Disarming within
            ' the delay prevents it, and 0 disables the delay.
            delay_tip = delay_охранный
        End If

        If ComboBox_vxod_mode_ext0.SelectedIndex = 1 Then
            ' Index 1 clears the mode tooltip and leaves the "no effect" delay hint.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "")
        End If
        If ComboBox_vxod_mode_ext0.SelectedIndex = 2 Then
            ' Indices 2 to 4 arm or disarm the selected groups from the input. For these indices
            ' the delay is described as an arming delay. Index 2 arms on NORMA and disarms on
            ' ALARM.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При переходе входа в состояние НОРМА происходит постановка на охрану указанных Групп, при ТРЕВОГА - снятие с охраны")
            delay_tip = delay_on

        End If
        If ComboBox_vxod_mode_ext0.SelectedIndex = 3 Then
            delay_tip = delay_on
            ' Index 3 is the reverse of index 2: it arms on ALARM and disarms on NORMA.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При переходе входа в состояние ТРЕВОГА происходит постановка на охрану указанных Групп, при НОРМА - снятие с охраны")

        End If

        If ComboBox_vxod_mode_ext0.SelectedIndex = 4 Then
            delay_tip = delay_on
            ' Index 4 toggles the groups' armed state on every pulse at the input.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны указанных Групп на противоположенное значение")
        End If

        ' The textbox and its label get the same hint, so hovering over either shows it.
        ToolTip1.SetToolTip(TextBox_vxod_delay_ext0, delay_tip)
        ToolTip1.SetToolTip(Label_vxod_delay_ext0, delay_tip)
    End Sub

    ''' <summary>
    ''' Group checkboxes gr1 to gr8 map to group(0) to group(7) of the current input's entry.
    ''' </summary>
    Private Sub CheckBox_vxod_gr1_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr1_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(0) = CheckBox_vxod_gr1_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr2_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr2_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(1) = CheckBox_vxod_gr2_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr3_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr3_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(2) = CheckBox_vxod_gr3_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr4_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr4_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(3) = CheckBox_vxod_gr4_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr5_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr5_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(4) = CheckBox_vxod_gr5_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr6_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr6_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(5) = CheckBox_vxod_gr6_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr7_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr7_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(6) = CheckBox_vxod_gr7_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_gr8_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr8_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).group(7) = CheckBox_vxod_gr8_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_silent_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).silent = CheckBox_vxod_silent_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_proxodnoi_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_proxodnoi_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi_ext0.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_24h_ext0.CheckedChanged
        ext0_vxod_cfg(sensor - 1)._24h = CheckBox_vxod_24h_ext0.Checked
    End Sub

    ''' <summary>
    ''' Keeps only a leading run of digits, range-checks it and stores it as delay. Every fallback
    ''' value is "0".
    ''' </summary>
    Private Sub TextBox_vxod_delay_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_delay_ext0.TextChanged
        Try
            Dim i As Integer
            Dim vxod_delay As String = TextBox_vxod_delay_ext0.Text

            If vxod_delay <> "" Then
                Dim len_delay As Integer = Len(vxod_delay)
                For i = 1 To len_delay
                    ' Stops at the first non-digit and keeps the digits before it. Example: "12a"
                    ' becomes "12". Writing the box re-raises this handler for the shorter text
                    ' before this run continues.
                    If ((Mid(vxod_delay, i, 1) <> "0") And (Mid(vxod_delay, i, 1) <> "1") And (Mid(vxod_delay, i, 1) <> "2") And (Mid(vxod_delay, i, 1) <> "3") And (Mid(vxod_delay, i, 1) <> "4") And (Mid(vxod_delay, i, 1) <> "5") And (Mid(vxod_delay, i, 1) <> "6") And (Mid(vxod_delay, i, 1) <> "7") And (Mid(vxod_delay, i, 1) <> "8") And (Mid(vxod_delay, i, 1) <> "9")) Then
                        vxod_delay = Mid(vxod_delay, 1, i - 1)
                        ' A non-digit in the first position leaves nothing, so "a5" becomes "0".
                        If (i = 1) Then vxod_delay = "0"
                        TextBox_vxod_delay_ext0.Text = vxod_delay
                        Exit For
                    End If
                Next
                If (vxod_delay = "") Then
                    TextBox_vxod_delay_ext0.Text = "0"
                Else
                    ' Leading zeros are ignored when counting digits, so "000123" counts as 3.
                    ' More than 5 significant digits resets to "0" before CInt runs; OrElse skips
                    ' CInt there, so a long entry such as "99999999999" never reaches the Integer
                    ' conversion. Otherwise, a value above IN_7_8_GROUP_W also resets to "0".
                    If (Len(vxod_delay.TrimStart("0"c)) > 5 OrElse CInt(vxod_delay) > IN_7_8_GROUP_W) Then
                        TextBox_vxod_delay_ext0.Text = "0"
                    End If
                End If
            Else
                ' A cleared box is rewritten to "0", and the nested TextChanged stores 0.
                If (vxod_delay = "") Then
                    TextBox_vxod_delay_ext0.Text = "0"
                End If
            End If

            ' At this point the box holds only digits or a fallback, so CInt can parse it. An
            ' empty box that was just rewritten is read back here as "0".
            ext0_vxod_cfg(sensor - 1).delay = CInt(TextBox_vxod_delay_ext0.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same digit filter and range check as the delay handler, stored as filtr. The fallbacks
    ''' differ: a non-digit as the first character gives "1", but an empty box or an out-of-range
    ''' value gives "10". Example: "x" becomes "1", "" becomes "10" and "123456" becomes "10".
    ''' </summary>
    Private Sub TextBox_filtr_len_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_filtr_len_ext0.TextChanged
        Try
            Dim i As Integer
            Dim filtr As String = TextBox_filtr_len_ext0.Text
            If filtr <> "" Then
                Dim len_filtr As Integer = Len(filtr)
                For i = 1 To len_filtr
                    If ((Mid(filtr, i, 1) <> "0") And (Mid(filtr, i, 1) <> "1") And (Mid(filtr, i, 1) <> "2") And (Mid(filtr, i, 1) <> "3") And (Mid(filtr, i, 1) <> "4") And (Mid(filtr, i, 1) <> "5") And (Mid(filtr, i, 1) <> "6") And (Mid(filtr, i, 1) <> "7") And (Mid(filtr, i, 1) <> "8") And (Mid(filtr, i, 1) <> "9")) Then
                        filtr = Mid(filtr, 1, i - 1)
                        If (i = 1) Then filtr = "1"
                        TextBox_filtr_len_ext0.Text = filtr
                        Exit For
                    End If
                Next
                If (filtr = "") Then
                    TextBox_filtr_len_ext0.Text = "10"

                Else
                    If (Len(filtr.TrimStart("0"c)) > 5 OrElse CInt(filtr) > IN_7_8_GROUP_W) Then
                        TextBox_filtr_len_ext0.Text = "10"
                    End If
                End If
            Else
                If (filtr = "") Then TextBox_filtr_len_ext0.Text = "10"
            End If

            ext0_vxod_cfg(sensor - 1).filtr = CInt(TextBox_filtr_len_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same digit filter and range check, stored as timeout, with "30" as the fallback in all three
    ''' cases. Example: "7s" becomes "7", and "s", "" or an over-limit value becomes "30".
    ''' </summary>
    Private Sub TextBox_vxod_timeout_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_timeout_ext0.TextChanged
        Try
            Dim i As Integer
            Dim vxod_timeout As String = TextBox_vxod_timeout_ext0.Text
            If vxod_timeout <> "" Then
                Dim len_timeout As Integer = Len(vxod_timeout)
                For i = 1 To len_timeout
                    If ((Mid(vxod_timeout, i, 1) <> "0") And (Mid(vxod_timeout, i, 1) <> "1") And (Mid(vxod_timeout, i, 1) <> "2") And (Mid(vxod_timeout, i, 1) <> "3") And (Mid(vxod_timeout, i, 1) <> "4") And (Mid(vxod_timeout, i, 1) <> "5") And (Mid(vxod_timeout, i, 1) <> "6") And (Mid(vxod_timeout, i, 1) <> "7") And (Mid(vxod_timeout, i, 1) <> "8") And (Mid(vxod_timeout, i, 1) <> "9")) Then
                        vxod_timeout = Mid(vxod_timeout, 1, i - 1)
                        If (i = 1) Then vxod_timeout = "30"
                        TextBox_vxod_timeout_ext0.Text = vxod_timeout
                        Exit For
                    End If
                Next
                If (vxod_timeout = "") Then
                    TextBox_vxod_timeout_ext0.Text = "30"
                Else
                    If (Len(vxod_timeout.TrimStart("0"c)) > 5 OrElse CInt(vxod_timeout) > IN_7_8_GROUP_W) Then
                        TextBox_vxod_timeout_ext0.Text = "30"
                    End If
                End If
            Else
                If (vxod_timeout = "") Then TextBox_vxod_timeout_ext0.Text = "30"
            End If

            ext0_vxod_cfg(sensor - 1).timeout = CInt(TextBox_vxod_timeout_ext0.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one of two commands depending on the label text. Text containing "ВКЛ" sends the code
    ''' ending 10, and text containing "выкл" sends the code ending 19. The message is "{", then the
    ''' IMEI box text, "/COMMAND:", the code box text, "*9#" plus the command code,
    ''' ";/OKO-CONFIGURATOR}" and CRLF.
    ''' </summary>
    Private Sub Label_input_1_state_Click(sender As Object, e As EventArgs) Handles Label_input_1_state.Click
        Try
            ' Nothing is sent unless client_start is set. A label with neither word also sends
            ' nothing, and any exception from SendMessage is shown in a message box.
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            ' Binary comparison is case-sensitive, so a label reading "выкл" does not match this
            ' uppercase check and falls through to the second check.
            i = InStr(Label_input_1_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#10;/OKO-CONFIGURATOR}" & vbCrLf)
                ' Returning here ensures only one command is sent even if both words appear in the
                ' label.
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_1_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#19;/OKO-CONFIGURATOR}" & vbCrLf)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes after "*9#" are 20 for "ВКЛ" and 29 for "выкл". Nothing
    ''' is sent unless client_start is set.
    ''' </summary>
    Private Sub Label_input_2_state_Click(sender As Object, e As EventArgs) Handles Label_input_2_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_2_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#20;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_2_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#29;/OKO-CONFIGURATOR}" & vbCrLf)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes are 30 for "ВКЛ" and 39 for "выкл".
    ''' </summary>
    Private Sub Label_input_3_state_Click(sender As Object, e As EventArgs) Handles Label_input_3_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_3_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#30;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_3_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#39;/OKO-CONFIGURATOR}" & vbCrLf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes are 40 for "ВКЛ" and 49 for "выкл".
    ''' </summary>
    Private Sub Label_input_4_state_Click(sender As Object, e As EventArgs) Handles Label_input_4_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_4_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#40;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_4_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#49;/OKO-CONFIGURATOR}" & vbCrLf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes are 50 for "ВКЛ" and 59 for "выкл".
    ''' </summary>
    Private Sub Label_input_5_state_Click(sender As Object, e As EventArgs) Handles Label_input_5_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_5_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#50;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_5_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#59;/OKO-CONFIGURATOR}" & vbCrLf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes are 60 for "ВКЛ" and 69 for "выкл".
    ''' </summary>
    Private Sub Label_input_6_state_Click(sender As Object, e As EventArgs) Handles Label_input_6_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_6_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#60;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_6_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#69;/OKO-CONFIGURATOR}" & vbCrLf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as input 1, but the codes are 70 for "ВКЛ" and 79 for "выкл". As in every label
    ''' handler, a send failure is shown in a message box.
    ''' </summary>
    Private Sub Label_input_7_state_Click(sender As Object, e As EventArgs) Handles Label_input_7_state.Click
        Try
            If (client_start = False) Then Exit Sub
            Dim i As Integer
            Dim txt As String

            txt = "ВКЛ"
            i = InStr(Label_input_7_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#70;/OKO-CONFIGURATOR}" & vbCrLf)
                Exit Sub
            End If

            txt = "выкл"
            i = InStr(Label_input_7_state.Text, txt, CompareMethod.Binary)

            If (i > 0) Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#79;/OKO-CONFIGURATOR}" & vbCrLf)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
