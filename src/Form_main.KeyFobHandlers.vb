' Event handlers of the main form keep typed values in range and copy control states into
' per-sensor configuration records. Each checkbox and combo handler writes into the element of
' owner_cfg, vyxod_cfg, vxod_cfg, radio_cfg or termo_cfg chosen by sensor - 1, so sensor is the
' 1-based number of the record being edited and must hold a valid number before any control
' changes. Most text handlers follow one pattern: cut the text at its first non-digit, then reset
' it to a default when it is empty, all zeros or too large. Assigning Text inside a TextChanged
' handler raises TextChanged again, so each correction is rechecked by a nested call before the
' outer call finishes. The stop-state button sets Mode, sends a command through port and swaps
' which start and stop buttons are enabled.
Imports System.Math
Imports System.IO.Ports

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the box holding a non-negative whole number no larger than IN_7_8_GROUP_W, with 0 as
    ''' the fallback. For example, "12a4" is cut to "12" at its third character, while "x5" fails at
    ''' the first character and becomes "0".
    ''' </summary>
    Private Sub TextBox_external_bbp_TextChanged(sender As Object, e As EventArgs) Handles TextBox_external_bbp.TextChanged
        Try
            If (TextBox_external_bbp.Text <> "") Then
                Dim temp_ As String = TextBox_external_bbp.Text
                Dim ii As Integer
                Dim a As String
                ' Mid$ and Len are 1-based, so ii visits each character position, and Mid$(temp_,
                ' 1, ii - 1) keeps only the digits before the first rejected one.
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "0"
                        End If
                        ' This assignment raises TextChanged again, so the shortened text is
                        ' validated by a nested call; the outer call then goes on checking its own
                        ' temp_.
                        TextBox_external_bbp.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                    TextBox_external_bbp.Text = "0"
                Else
                    ' A digit string with more than five significant digits is past the range,
                    ' so it is reset without being converted.
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > IN_7_8_GROUP_W Then
                        ' The box is reset only when the value is out of range. A value in range
                        ' keeps its leading zeros in the box, so "007" stays "007".
                        TextBox_external_bbp.Text = "0"
                    End If
                End If
            Else
                ' This branch is reached when the box was cleared; the empty box is refilled with
                ' 0 so it never stays blank.
                If TextBox_external_bbp.Text = "" Then
                    TextBox_external_bbp.Text = "0"
                End If
            End If
        Catch ex As Exception
            ' Any exception, for example from CInt, is shown in a message box, and whatever text
            ' was already assigned stays in the box.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like the other one-line checkbox handlers here, copies the box's state into the record for
    ''' the current sensor. With no Try block, a sensor value whose sensor - 1 lies outside the
    ''' array bounds raises IndexOutOfRangeException out of the handler.
    ''' </summary>
    Private Sub CheckBox_owner_arm_callback_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_arm_callback.CheckedChanged
        owner_cfg(sensor - 1).arm_callback = CheckBox_owner_arm_callback.Checked
    End Sub

    Private Sub CheckBox_invert_output_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_invert_output.CheckedChanged
        vyxod_cfg(sensor - 1).invert = CheckBox_invert_output.Checked
    End Sub

    Private Sub CheckBox_vxod_KZ_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_KZ.CheckedChanged
        vxod_cfg(sensor - 1).kz = CheckBox_vxod_KZ.Checked
    End Sub

    Private Sub CheckBox_vxod_obriv_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_obriv.CheckedChanged
        vxod_cfg(sensor - 1).obriv = CheckBox_vxod_obriv.Checked
    End Sub

    ''' <summary>
    ''' Turns the selected ring mode into three flags of the current owner record. Index 0 sets
    ''' answer, 2 sets output and 3 sets do_nothing, while index 1 is stored as all three False.
    ''' With no selection (index -1), both option checkboxes stay hidden and the flags are left
    ''' unchanged.
    ''' </summary>
    Private Sub ComboBox_owner_ring_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_owner_ring_mode.SelectedIndexChanged
        Try
            ' Both option checkboxes are hidden first, so only the one belonging to the chosen
            ' mode ends up visible: timeout for mode 0 and arm callback for mode 1. Hiding a box
            ' leaves its Checked value and the stored flag as they were.
            CheckBox_owner_timeout.Visible = False
            CheckBox_owner_arm_callback.Visible = False
            If (ComboBox_owner_ring_mode.SelectedIndex = 0) Then
                CheckBox_owner_timeout.Visible = True
                owner_cfg(sensor - 1).answer = True
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = False
                ' The tooltip says the user's incoming call is answered automatically.
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, "Режим автоподнятия при входящем звонке пользователя.")
            End If
            If (ComboBox_owner_ring_mode.SelectedIndex = 1) Then
                CheckBox_owner_arm_callback.Visible = True
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = False
                ' The tooltip says the call is hung up and the arming state of the user's groups
                ' is toggled, with arming done without delay.
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, "Режим вкл/выкл охраны входящим звонком пользователя. При входящем звонке пользователя происходит отбой и изменение состояния охраны доступных пользователю групп на противоположенное. Постановка в охрану происходит без задержки.")
            End If
            If (ComboBox_owner_ring_mode.SelectedIndex = 2) Then
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = True
                owner_cfg(sensor - 1).do_nothing = False
                ' The tooltip says the call is hung up and the output configured for call control
                ' is toggled; mode 3 below only hangs up.
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, "Режим вкл/выкл выхода входящим звонком пользователя. При входящем звонке пользователя происходит отбой и изменение состояния выхода, настроенного в режиме управления звонком, на противоположенное состояние.")
            End If
            If (ComboBox_owner_ring_mode.SelectedIndex = 3) Then
                owner_cfg(sensor - 1).answer = False
                owner_cfg(sensor - 1).output = False
                owner_cfg(sensor - 1).do_nothing = True
                ToolTip1.SetToolTip(ComboBox_owner_ring_mode, "При входящем звонке пользователя происходит отбой без каких-либо действий.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_owner_timeout_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_timeout.CheckedChanged
        owner_cfg(sensor - 1).timeout = CheckBox_owner_timeout.Checked
    End Sub

    ''' <summary>
    ''' Uses the same cut-at-first-non-digit rule as the bbp box, but the fallback is 2 and zero is
    ''' rejected. The hysteresis therefore ends as a whole number from 1 up to IN_7_8_GROUP_W, or
    ''' the default 2, and is then stored in radio_cfg(sensor - 1).hyst.
    ''' </summary>
    Private Sub TextBox_radio_hyst_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_hyst.TextChanged
        Try
            If (TextBox_radio_hyst.Text <> "") Then
                Dim temp_ As String = TextBox_radio_hyst.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            ' A non-digit in first position leaves no digits to keep, so the
                            ' default 2 is used instead of an empty string.
                            temp_ = "2"
                        End If
                        TextBox_radio_hyst.Text = temp_
                        Exit For
                    End If
                Next
                ' Any all-zero text, such as "0" or "00", is caught here.
                If temp_.TrimStart("0"c) = "" Then
                    TextBox_radio_hyst.Text = "2"
                Else
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > IN_7_8_GROUP_W Then
                        TextBox_radio_hyst.Text = "2"
                    End If
                End If
            Else
                ' A cleared box is refilled with 2 at once, so the stored hysteresis is never
                ' converted from empty text.
                If TextBox_radio_hyst.Text = "" Or TextBox_radio_hyst.Text = "0" Then
                    TextBox_radio_hyst.Text = "2"
                End If
            End If
            ' This reads the box rather than temp_, so any reset applied above is what gets
            ' stored; for example "0" is replaced by "2", and 2 is stored. The nested TextChanged
            ' call raised by a correction stores the same value first.
            radio_cfg(sensor - 1).hyst = CInt(TextBox_radio_hyst.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rules and default as the radio hysteresis handler, storing the result in
    ''' termo_cfg(sensor - 1).hyst.
    ''' </summary>
    Private Sub TextBox_termo_hyst_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_hyst.TextChanged
        Try
            If (TextBox_termo_hyst.Text <> "") Then
                Dim temp_ As String = TextBox_termo_hyst.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "2"
                        End If
                        TextBox_termo_hyst.Text = temp_
                        Exit For
                    End If
                Next
                If temp_.TrimStart("0"c) = "" Then
                    TextBox_termo_hyst.Text = "2"
                Else
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > IN_7_8_GROUP_W Then
                        TextBox_termo_hyst.Text = "2"
                    End If
                End If
            Else
                If TextBox_termo_hyst.Text = "" Or TextBox_termo_hyst.Text = "0" Then
                    TextBox_termo_hyst.Text = "2"
                End If
            End If
            termo_cfg(sensor - 1).hyst = CInt(TextBox_termo_hyst.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only enables or disables the wired and wireless arm-control checkboxes. Their Checked states
    ''' and any stored configuration are left untouched, so a disabled box keeps its last value.
    ''' </summary>
    Private Sub CheckBox_block_arm_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_block_arm.CheckedChanged
        If CheckBox_block_arm.Checked = True Then
            CheckBox_arm_wire_control.Enabled = False
            CheckBox_arm_wireless_control.Enabled = False
        Else
            CheckBox_arm_wire_control.Enabled = True
            CheckBox_arm_wireless_control.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_owner_sms_fraud_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_sms_fraud.CheckedChanged
        owner_cfg(sensor - 1).sms_fraud = CheckBox_owner_sms_fraud.Checked
    End Sub

    ''' <summary>
    ''' Limits the force code to at most four digits, keeping leading zeros and allowing an empty
    ''' box. Length is measured on the raw text, so "0123" is kept but "00123" becomes "0000". A
    ''' non-digit first character also gives "0000", while "12x" is cut to "12".
    ''' </summary>
    Private Sub TextBox_force_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_force_code.TextChanged
        Try
            If (TextBox_force_code.Text <> "") Then
                Dim temp_ As String = TextBox_force_code.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "0000"
                        End If
                        TextBox_force_code.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                Else
                    If Len(temp_) > 4 Then
                        TextBox_force_code.Text = "0000"
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The eight arm-group checkboxes map group N to index N - 1 of arm_group in the current radio
    ''' record. The disarm and home sets below use the same mapping for disarm_group and home_group.
    ''' </summary>
    Private Sub CheckBox_brelok_arm_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr1.CheckedChanged
        radio_cfg(sensor - 1).arm_group(0) = CheckBox_brelok_arm_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr2.CheckedChanged
        radio_cfg(sensor - 1).arm_group(1) = CheckBox_brelok_arm_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr3.CheckedChanged
        radio_cfg(sensor - 1).arm_group(2) = CheckBox_brelok_arm_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr4.CheckedChanged
        radio_cfg(sensor - 1).arm_group(3) = CheckBox_brelok_arm_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr5.CheckedChanged
        radio_cfg(sensor - 1).arm_group(4) = CheckBox_brelok_arm_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr6.CheckedChanged
        radio_cfg(sensor - 1).arm_group(5) = CheckBox_brelok_arm_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr7.CheckedChanged
        radio_cfg(sensor - 1).arm_group(6) = CheckBox_brelok_arm_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_arm_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_arm_gr8.CheckedChanged
        radio_cfg(sensor - 1).arm_group(7) = CheckBox_brelok_arm_gr8.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr1.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(0) = CheckBox_brelok_disarm_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr2.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(1) = CheckBox_brelok_disarm_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr3.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(2) = CheckBox_brelok_disarm_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr4.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(3) = CheckBox_brelok_disarm_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr5.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(4) = CheckBox_brelok_disarm_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr6.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(5) = CheckBox_brelok_disarm_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr7.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(6) = CheckBox_brelok_disarm_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_disarm_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_disarm_gr8.CheckedChanged
        radio_cfg(sensor - 1).disarm_group(7) = CheckBox_brelok_disarm_gr8.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr1.CheckedChanged
        radio_cfg(sensor - 1).home_group(0) = CheckBox_brelok_home_gr1.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr2.CheckedChanged
        radio_cfg(sensor - 1).home_group(1) = CheckBox_brelok_home_gr2.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr3.CheckedChanged
        radio_cfg(sensor - 1).home_group(2) = CheckBox_brelok_home_gr3.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr4.CheckedChanged
        radio_cfg(sensor - 1).home_group(3) = CheckBox_brelok_home_gr4.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr5.CheckedChanged
        radio_cfg(sensor - 1).home_group(4) = CheckBox_brelok_home_gr5.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr6.CheckedChanged
        radio_cfg(sensor - 1).home_group(5) = CheckBox_brelok_home_gr6.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr7.CheckedChanged
        radio_cfg(sensor - 1).home_group(6) = CheckBox_brelok_home_gr7.Checked
    End Sub

    Private Sub CheckBox_brelok_home_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_brelok_home_gr8.CheckedChanged
        radio_cfg(sensor - 1).home_group(7) = CheckBox_brelok_home_gr8.Checked
    End Sub

    ''' <summary>
    ''' Applies the same four-digit rule as the force code, with 4321 as the fallback for a
    ''' non-digit first character or more than four digits; for example, "43215" becomes "4321".
    ''' </summary>
    Private Sub TextBox_oko_kb_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_oko_kb_code.TextChanged
        Try
            If (TextBox_oko_kb_code.Text <> "") Then
                Dim temp_ As String = TextBox_oko_kb_code.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "4321"
                        End If
                        TextBox_oko_kb_code.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                Else
                    If Len(temp_) > 4 Then
                        TextBox_oko_kb_code.Text = "4321"
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts an optional port number. Non-digits cut the text, and an invalid first character or
    ''' a value above 65535, the largest 16-bit port number, clears the box. Zero and leading zeros
    ''' pass, so "0080" is kept as typed.
    ''' </summary>
    Private Sub TextBox_Port2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Port2.TextChanged
        Try
            If (TextBox_Port2.Text <> "") Then
                Dim temp_ As String = TextBox_Port2.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = ""
                        End If
                        TextBox_Port2.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                    TextBox_Port2.Text = ""
                Else
                    ' For example, "70000" has five significant digits, so CInt runs, and because
                    ' 70000 > 65535 the box is cleared; "123456" is cleared by the length test
                    ' alone.
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > 65535 Then
                        TextBox_Port2.Text = ""
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only characters whose codes fall in the accepted ranges and caps the server name at 31
    ''' characters. The loop walks the unchanged copy k_ while shortening the box. The first
    ''' rejected character at position i cuts the text to i - 1 characters, and later cuts land at
    ''' or beyond that length, so the result is the text before the first rejected character.
    ''' </summary>
    Private Sub TextBox_Server2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Server2.TextChanged
        Try
            If (TextBox_Server2.Text <> "") Then
                Dim k_ As String = TextBox_Server2.Text
                Dim i As Integer
                Dim a As Integer
                For i = 1 To Len(k_)
                    If (Len(k_) <> 0) Then
                        a = Asc(Mid$(k_, i, 1))
                        ' A code is accepted when it lies in 32..OWNER8_PHONE_W8, PIN_CODE_W1..96
                        ' or 97..126. Anything else, such as a control character below 32 or a
                        ' code above 126, ends the kept text.
                        If ((a >= 32 And a <= OWNER8_PHONE_W8) Or (a >= PIN_CODE_W1 And a <= 96) Or (a >= 97 And a <= 126)) Then
                        Else
                            ' Each truncation raises TextChanged again, so the shorter text is
                            ' filtered once more by a nested call.
                            TextBox_Server2.Text = Mid$(TextBox_Server2.Text, 1, i - 1)
                        End If
                    End If
                Next

                ' For example, a 40-character name is cut to its first 31 characters. This step
                ' runs after filtering, so the cap counts only accepted characters.
                If Len(TextBox_Server2.Text) > 31 Then
                    TextBox_Server2.Text = Mid$(TextBox_Server2.Text, 1, 31)
                Else
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_stop_state_Click(sender As Object, e As EventArgs) Handles Button_stop_state.Click
        Try
            ' Mode is set before sending. If port.SendCommand throws, Mode has already changed,
            ' the buttons keep their previous states and the error is shown in a message box.
            Mode = 5
            port.SendCommand("e")
            ' After a successful send, the three start buttons are enabled and the three stop
            ' buttons disabled, so only a start action can be chosen next.
            Button_start.Enabled = True
            Button_start_.Enabled = True
            Button_start_state.Enabled = True
            Button_stop.Enabled = False
            Button_stop_.Enabled = False
            Button_stop_state.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
