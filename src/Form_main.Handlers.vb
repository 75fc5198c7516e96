Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ' Handlers in the same form as their siblings: the wired, RS485 board (_ext, indexed by board
    ' and sensor) and analog input editors, the expert sockets, the output state labels and the
    ' factory settings button.
    Private Sub CheckBox_vxod_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr1.CheckedChanged
        ' Wired-input group membership is written straight into the table on each change. sensor
        ' is one-based, so sensor 1 writes vxod_cfg(0). Checkbox N writes group(N-1), so there are
        ' seven flags, group(0) to group(6). CheckedChanged also fires when code sets Checked, so
        ' filling the form from code writes these flags too.
        vxod_cfg(sensor - 1).group(0) = CheckBox_vxod_gr1.Checked
    End Sub

    Private Sub CheckBox_vxod_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr2.CheckedChanged
        vxod_cfg(sensor - 1).group(1) = CheckBox_vxod_gr2.Checked
    End Sub

    Private Sub CheckBox_vxod_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr3.CheckedChanged
        vxod_cfg(sensor - 1).group(2) = CheckBox_vxod_gr3.Checked
    End Sub

    Private Sub CheckBox_vxod_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr4.CheckedChanged
        vxod_cfg(sensor - 1).group(3) = CheckBox_vxod_gr4.Checked
    End Sub

    Private Sub CheckBox_vxod_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr5.CheckedChanged
        vxod_cfg(sensor - 1).group(4) = CheckBox_vxod_gr5.Checked
    End Sub

    Private Sub CheckBox_vxod_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr6.CheckedChanged
        vxod_cfg(sensor - 1).group(5) = CheckBox_vxod_gr6.Checked
    End Sub

    Private Sub CheckBox_vxod_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr7.CheckedChanged
        ' Group 7 is the last group for wired inputs. The board-input and analog editors below
        ' have an eighth checkbox that writes group(7).
        vxod_cfg(sensor - 1).group(6) = CheckBox_vxod_gr7.Checked
    End Sub

    ''' <summary>
    ''' Cleans the text typed for vxod_ok and stores it for the current sensor. The loop walks a
    ''' copy of the original text. At the first character outside the accepted ranges, it cuts the
    ''' box's text to just before that character. Assigning Text raises TextChanged again, so the
    ''' handler runs on the shorter text and stores it. Back in the outer loop, a later bad
    ''' character at position j changes nothing, because the text is already shorter than j-1.
    ''' </summary>
    Private Sub TextBox_vxod_ok_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_ok.TextChanged
        Try
            Dim i As Integer
            Dim vxod_ok As String = TextBox_vxod_ok.Text
            Dim symbol As Integer
            Dim len_ok As Integer
            If vxod_ok <> "" Then
                len_ok = Len(vxod_ok)
                For i = 1 To len_ok
                    If Len(vxod_ok) <> 0 Then
                        ' Asc gives the character code. The three accepted ranges are &H20 to
                        ' OWNER8_PHONE_W8, PIN_CODE_W1 to &H60, and &H61 ('a') to &H7E ('~').
                        ' Example: a tab (&H9) is below &H20, so "Door open" followed by a tab
                        ' becomes "Door open".
                        symbol = Asc(Mid(vxod_ok, i, 1))
                        ' The Then branch is empty on purpose: an accepted character needs no
                        ' action, and only the Else branch trims.
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_ok.Text = Mid(TextBox_vxod_ok.Text, 1, i - 1)
                        End If
                    End If
                Next
                ' Text longer than 14 characters is cut to its first 14. This assignment also
                ' re-enters the handler, which then sees exactly 14 characters and stores them.
                ' Example: 20 accepted characters are stored as the first 14.
                If Len(TextBox_vxod_ok.Text) > 14 Then
                    TextBox_vxod_ok.Text = Mid(TextBox_vxod_ok.Text, 1, 14)
                End If
            End If

            ' Also reached when the box is empty, so clearing the box stores an empty string
            ' rather than keeping the old value.
            vxod_cfg(sensor - 1).vxod_ok = TextBox_vxod_ok.Text
        Catch ex As Exception
            ' An exception is shown in a message box. The assignment to vxod_cfg is the last
            ' statement of the Try, so a failure leaves the stored value as it was.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same character filter and 14-character limit as the vxod_ok editor, applied to vxod_no. The
    ''' Text assignments re-enter this handler in the same way.
    ''' </summary>
    Private Sub TextBox_vxod_no_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_no.TextChanged
        Try
            Dim i As Integer
            Dim vxod_no As String = TextBox_vxod_no.Text
            Dim symbol As Integer
            Dim len_no As Integer
            If vxod_no <> "" Then
                len_no = Len(vxod_no)
                For i = 1 To len_no
                    If Len(vxod_no) <> 0 Then
                        symbol = Asc(Mid(vxod_no, i, 1))
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_no.Text = Mid(TextBox_vxod_no.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_vxod_no.Text) > 14 Then
                    TextBox_vxod_no.Text = Mid(TextBox_vxod_no.Text, 1, 14)
                End If
            End If

            vxod_cfg(sensor - 1).vxod_no = TextBox_vxod_no.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_owner_sms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms.CheckedChanged
        ' all_sms is written to owner_cfg using the same one-based sensor counter as the input
        ' tables, so sensor 1 writes owner_cfg(0).
        owner_cfg(sensor - 1).all_sms = CheckBox_owner_sms.Checked

    End Sub

    Private Sub ComboBox_output_timetable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_output_timetable.SelectedIndexChanged
        ' The list position becomes the timetable value directly: the first item stores 0, and a
        ' cleared selection stores -1.
        vyxod_cfg(sensor - 1).timetable = Me.ComboBox_output_timetable.SelectedIndex

    End Sub

    Private Sub ComboBox_ibutton_out_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ibutton_out.SelectedIndexChanged
        ' The iButton output uses the same direct mapping: list position becomes out, and -1 means
        ' nothing is selected.
        IButton_cfg(sensor - 1).out = ComboBox_ibutton_out.SelectedIndex
    End Sub

    Private Sub ComboBox_radio_ohlazhdenie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_radio_ohlazhdenie.SelectedIndexChanged
        ' Only index 1 (True) and index 0 (False) change ohlazhdenie. Any other index, including
        ' -1 for no selection, keeps the previous value in radio_cfg.
        If ComboBox_radio_ohlazhdenie.SelectedIndex = 1 Then radio_cfg(sensor - 1).ohlazhdenie = True
        If ComboBox_radio_ohlazhdenie.SelectedIndex = 0 Then radio_cfg(sensor - 1).ohlazhdenie = False
    End Sub

    Private Sub ComboBox_ds1820_ohlazhdenie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_ds1820_ohlazhdenie.SelectedIndexChanged
        ' Same two-way mapping as the radio editor above, applied to termo_cfg.
        If ComboBox_ds1820_ohlazhdenie.SelectedIndex = 1 Then termo_cfg(sensor - 1).ohlazhdenie = True
        If ComboBox_ds1820_ohlazhdenie.SelectedIndex = 0 Then termo_cfg(sensor - 1).ohlazhdenie = False
    End Sub

    Private Sub CheckBox_vxod_gr1_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr1_ext.CheckedChanged
        ' RS485 board inputs use two one-based counters: board selects the first dimension and
        ' sensor the second. Example: board 2, sensor 3 writes ext_vxod_cfg(1, 2). The eight
        ' checkboxes map to group(0) through group(7).
        ext_vxod_cfg(board - 1, sensor - 1).group(0) = CheckBox_vxod_gr1_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr2_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr2_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(1) = CheckBox_vxod_gr2_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr3_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr3_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(2) = CheckBox_vxod_gr3_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr4_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr4_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(3) = CheckBox_vxod_gr4_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr5_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr5_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(4) = CheckBox_vxod_gr5_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr6_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr6_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(5) = CheckBox_vxod_gr6_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr7_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr7_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).group(6) = CheckBox_vxod_gr7_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_gr8_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr8_ext.CheckedChanged
        ' The eighth group flag exists only for board inputs; the wired editor above stops at
        ' seven.
        ext_vxod_cfg(board - 1, sensor - 1).group(7) = CheckBox_vxod_gr8_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_24h_ext.CheckedChanged
        ' This handler and the flag handlers that follow each copy Checked into one field of the
        ' selected board input. Nothing else changes, so the flags are independent of each other.
        ext_vxod_cfg(board - 1, sensor - 1)._24h = CheckBox_vxod_24h_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_silent_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).silent = CheckBox_vxod_silent_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_proxodnoi_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_proxodnoi_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi_ext.Checked
    End Sub

    Private Sub CheckBox_vxod_norma_event_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_norma_event_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).norma_event = CheckBox_vxod_norma_event_ext.Checked
    End Sub

    Private Sub CheckBox_kz_obriv_24h_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_kz_obriv_24h_ext.CheckedChanged
        ' kz_obriv_24h is stored whether or not its checkbox is visible. The type editor below
        ' only hides the checkbox; it does not clear this value.
        ext_vxod_cfg(board - 1, sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h_ext.Checked
    End Sub

    Private Sub CheckBox_sms_vxod_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_sms_vxod_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).sms = CheckBox_sms_vxod_ext.Checked
    End Sub

    Private Sub CheckBox_ring_vxod_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_ring_vxod_ext.CheckedChanged
        ext_vxod_cfg(board - 1, sensor - 1).ring = CheckBox_ring_vxod_ext.Checked
    End Sub

    Private Sub ComboBox_vxod_type_ext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_type_ext.SelectedIndexChanged
        ' The type is stored first, and then the helper controls are reworked. The kz_obriv_24h
        ' checkbox is hidden up front and shown again only for index 1 or 2. So index 0, index 3
        ' and no selection all leave it hidden.
        ext_vxod_cfg(board - 1, sensor - 1).type = ComboBox_vxod_type_ext.SelectedIndex
        CheckBox_kz_obriv_24h_ext.Visible = False
        If (ComboBox_vxod_type_ext.SelectedIndex = 0) Then
            ' Index 0 tooltip: only alarm and restore are watched, and the sensor contacts are
            ' wired straight to the loop with no resistor.
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика. Тревожные контакты датчика подключаются напрямую к шлейфу (без резистора)")

        End If
        If (ComboBox_vxod_type_ext.SelectedIndex = 1) Then
            ' Index 1 adds short-circuit watching. The tooltip asks for a 3 kOhm resistor in
            ' series with the contacts, and the checkbox caption offers round-the-clock
            ' short-circuit control.
            CheckBox_kz_obriv_24h_ext.Visible = True
            CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h_ext, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм.")
        End If
        If (ComboBox_vxod_type_ext.SelectedIndex = 2) Then
            ' Index 2 adds break detection on top of short circuit: 3 kOhm in series and 2 kOhm in
            ' parallel with the contacts. The caption covers both faults.
            CheckBox_kz_obriv_24h_ext.Visible = True
            CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h_ext, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно тревожным контактам датчика устанавливается резистор номиналом 2кОм.")
        End If
        ' Index 3 changes nothing beyond the stored type and the hidden checkbox. The combo box
        ' keeps whatever tooltip the previous selection set.
        If (ComboBox_vxod_type_ext.SelectedIndex = 3) Then
        End If
    End Sub

    Private Sub ComboBox_vxod_mode_ext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_mode_ext.SelectedIndexChanged
        ' Three texts for the delay field: an alarm delay for guard mode (where 0 turns the delay
        ' off), an arming delay, and a default saying the delay has no effect. delay_tip starts
        ' with the default, so any mode that does not replace it shows that text.
        Dim delay_охранный As String = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
        Dim delay_on As String = "Установить задержку постановки на охрану этим входом."
        Dim delay_tip As String = "Никак не влияет в этом режиме"

        ' The mode index goes straight into mode; everything after this only changes tooltips.
        ext_vxod_cfg(board - 1, sensor - 1).mode = ComboBox_vxod_mode_ext.SelectedIndex

        If ComboBox_vxod_mode_ext.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "Охранный вход")
            delay_tip = delay_охранный
        End If

        If ComboBox_vxod_mode_ext.SelectedIndex = 1 Then
            ' Mode 1 clears the combo box tooltip and leaves the delay field with the no-effect
            ' text.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "")
        End If
        If ComboBox_vxod_mode_ext.SelectedIndex = 2 Then
            ' Modes 2 and 3 are mirror images. Mode 2 arms the listed groups when the input
            ' returns to norm and disarms them on alarm; mode 3 does the reverse. Both use the
            ' arming-delay text.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "При переходе входа в состояние НОРМА происходит постановка на охрану указанных Групп, при ТРЕВОГА - снятие с охраны")
            delay_tip = delay_on

        End If
        If ComboBox_vxod_mode_ext.SelectedIndex = 3 Then
            delay_tip = delay_on
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "При переходе входа в состояние ТРЕВОГА происходит постановка на охрану указанных Групп, при НОРМА - снятие с охраны")

        End If

        If ComboBox_vxod_mode_ext.SelectedIndex = 4 Then
            delay_tip = delay_on
            ' Mode 4 flips the armed state of the listed groups on every pulse at the input, and
            ' it also uses the arming-delay text.
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны указанных Групп на противоположенное значение")
        End If

        ' The delay box and its label get the same text, so hovering over either one explains the
        ' delay for the chosen mode.
        ToolTip1.SetToolTip(TextBox_vxod_delay_ext, delay_tip)
        ToolTip1.SetToolTip(Label_vxod_delay_ext, delay_tip)
    End Sub

    Private Sub ComboBox_invert_ext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_invert_ext.SelectedIndexChanged
        ' Index 1 sets invert and index 0 clears it; any other index leaves invert as it was.
        If (ComboBox_invert_ext.SelectedIndex = 1) Then ext_vxod_cfg(board - 1, sensor - 1).invert = True
        If (ComboBox_invert_ext.SelectedIndex = 0) Then ext_vxod_cfg(board - 1, sensor - 1).invert = False

    End Sub

    ''' <summary>
    ''' Same character filter and 14-character limit as the wired vxod_ok editor, but the result
    ''' goes into ext_vxod_cfg for the selected board and input.
    ''' </summary>
    Private Sub TextBox_vxod_ok_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_ok_ext.TextChanged
        Try
            Dim i As Integer
            Dim vxod_ok As String = TextBox_vxod_ok_ext.Text
            Dim symbol As Integer
            Dim len_ok As Integer
            If vxod_ok <> "" Then
                len_ok = Len(vxod_ok)
                For i = 1 To len_ok
                    If Len(vxod_ok) <> 0 Then
                        symbol = Asc(Mid(vxod_ok, i, 1))
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_ok_ext.Text = Mid(TextBox_vxod_ok_ext.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_vxod_ok_ext.Text) > 14 Then
                    TextBox_vxod_ok_ext.Text = Mid(TextBox_vxod_ok_ext.Text, 1, 14)
                End If
            End If

            ext_vxod_cfg(board - 1, sensor - 1).vxod_ok = TextBox_vxod_ok_ext.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Board-input copy of the vxod_no filter, storing into ext_vxod_cfg(board - 1, sensor -
    ''' 1).vxod_no.
    ''' </summary>
    Private Sub TextBox_vxod_no_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_no_ext.TextChanged
        Try
            Dim i As Integer
            Dim vxod_no As String = TextBox_vxod_no_ext.Text
            Dim symbol As Integer
            Dim len_no As Integer
            If vxod_no <> "" Then
                len_no = Len(vxod_no)
                For i = 1 To len_no
                    If Len(vxod_no) <> 0 Then
                        symbol = Asc(Mid(vxod_no, i, 1))
                        If ((symbol >= &H20) And (symbol <= OWNER8_PHONE_W8)) Or ((symbol >= PIN_CODE_W1) And (symbol <= &H60)) Or ((symbol >= &H61) And (symbol <= &H7E)) Then
                        Else
                            TextBox_vxod_no_ext.Text = Mid(TextBox_vxod_no_ext.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_vxod_no_ext.Text) > 14 Then
                    TextBox_vxod_no_ext.Text = Mid(TextBox_vxod_no_ext.Text, 1, 14)
                End If
            End If

            ext_vxod_cfg(board - 1, sensor - 1).vxod_no = TextBox_vxod_no_ext.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only the leading run of digits and stores it as the input delay. Example: "12a4"
    ''' becomes "12", and "a12" becomes "0".
    ''' </summary>
    Private Sub TextBox_vxod_delay_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_delay_ext.TextChanged
        Try
            Dim i As Integer
            Dim vxod_delay As String = TextBox_vxod_delay_ext.Text

            If vxod_delay <> "" Then
                Dim len_delay As Integer = Len(vxod_delay)
                For i = 1 To len_delay
                    If ((Mid(vxod_delay, i, 1) <> "0") And (Mid(vxod_delay, i, 1) <> "1") And (Mid(vxod_delay, i, 1) <> "2") And (Mid(vxod_delay, i, 1) <> "3") And (Mid(vxod_delay, i, 1) <> "4") And (Mid(vxod_delay, i, 1) <> "5") And (Mid(vxod_delay, i, 1) <> "6") And (Mid(vxod_delay, i, 1) <> "7") And (Mid(vxod_delay, i, 1) <> "8") And (Mid(vxod_delay, i, 1) <> "9")) Then
                        ' Cutting to i - 1 characters keeps the digits before the bad one. Writing
                        ' the box re-enters this handler with the shorter text, which then passes
                        ' the loop unchanged.
                        vxod_delay = Mid(vxod_delay, 1, i - 1)
                        ' When the very first character is not a digit there is nothing to keep,
                        ' so the box is set to "0" instead of being left empty.
                        If (i = 1) Then vxod_delay = "0"
                        TextBox_vxod_delay_ext.Text = vxod_delay
                        Exit For
                    End If
                Next
                ' TrimStart drops leading zeros, so "000012" counts as two digits. OrElse skips
                ' CInt when there are more than five digits, so "1234567" is reset to "0" without
                ' ever being converted. A five-digit value above IN_7_8_GROUP_W is also reset.
                If (vxod_delay = "") Then
                    TextBox_vxod_delay_ext.Text = "0"
                Else
                    If (Len(vxod_delay.TrimStart("0"c)) > 5 OrElse CInt(vxod_delay) > IN_7_8_GROUP_W) Then
                        TextBox_vxod_delay_ext.Text = "0"
                    End If
                End If
            Else
                ' Runs when the box was emptied. Writing "0" re-enters the handler, which stores
                ' 0, and then this call stores 0 again.
                If (vxod_delay = "") Then
                    TextBox_vxod_delay_ext.Text = "0"
                End If
            End If

            ' On every path the box now holds only digits (at most five significant ones), so CInt
            ' never sees a sign or a letter here.
            ext_vxod_cfg(board - 1, sensor - 1).delay = CInt(TextBox_vxod_delay_ext.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same digit filter as the delay editor, but the fallback is 30. A leading non-digit, an
    ''' emptied box, too many digits or a value above IN_7_8_GROUP_W all give "30". Example: "45s"
    ''' stores 45, and "s45" stores 30.
    ''' </summary>
    Private Sub TextBox_vxod_timeout_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_timeout_ext.TextChanged
        Try
            Dim i As Integer
            Dim vxod_timeout As String = TextBox_vxod_timeout_ext.Text
            If vxod_timeout <> "" Then
                Dim len_timeout As Integer = Len(vxod_timeout)
                For i = 1 To len_timeout
                    If ((Mid(vxod_timeout, i, 1) <> "0") And (Mid(vxod_timeout, i, 1) <> "1") And (Mid(vxod_timeout, i, 1) <> "2") And (Mid(vxod_timeout, i, 1) <> "3") And (Mid(vxod_timeout, i, 1) <> "4") And (Mid(vxod_timeout, i, 1) <> "5") And (Mid(vxod_timeout, i, 1) <> "6") And (Mid(vxod_timeout, i, 1) <> "7") And (Mid(vxod_timeout, i, 1) <> "8") And (Mid(vxod_timeout, i, 1) <> "9")) Then
                        vxod_timeout = Mid(vxod_timeout, 1, i - 1)
                        ' A bad first character gives "30" here, matching the empty-box fallback
                        ' below.
                        If (i = 1) Then vxod_timeout = "30"
                        TextBox_vxod_timeout_ext.Text = vxod_timeout
                        Exit For
                    End If
                Next
                If (vxod_timeout = "") Then
                    TextBox_vxod_timeout_ext.Text = "30"
                Else
                    If (Len(vxod_timeout.TrimStart("0"c)) > 5 OrElse CInt(vxod_timeout) > IN_7_8_GROUP_W) Then
                        TextBox_vxod_timeout_ext.Text = "30"
                    End If
                End If
            Else
                If (vxod_timeout = "") Then TextBox_vxod_timeout_ext.Text = "30"
            End If

            ext_vxod_cfg(board - 1, sensor - 1).timeout = CInt(TextBox_vxod_timeout_ext.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The filter-length editor has two different fallbacks. A leading non-digit gives "1". An
    ''' emptied box, more than five significant digits, or a value above IN_7_8_GROUP_W give "10".
    ''' Example: "x" stores 1, deleting all the text stores 10, and "25ms" stores 25.
    ''' </summary>
    Private Sub TextBox_filtr_len_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_filtr_len_ext.TextChanged
        Try
            Dim i As Integer
            Dim filtr As String = TextBox_filtr_len_ext.Text
            If filtr <> "" Then
                Dim len_filtr As Integer = Len(filtr)
                For i = 1 To len_filtr
                    If ((Mid(filtr, i, 1) <> "0") And (Mid(filtr, i, 1) <> "1") And (Mid(filtr, i, 1) <> "2") And (Mid(filtr, i, 1) <> "3") And (Mid(filtr, i, 1) <> "4") And (Mid(filtr, i, 1) <> "5") And (Mid(filtr, i, 1) <> "6") And (Mid(filtr, i, 1) <> "7") And (Mid(filtr, i, 1) <> "8") And (Mid(filtr, i, 1) <> "9")) Then
                        filtr = Mid(filtr, 1, i - 1)
                        If (i = 1) Then filtr = "1"
                        TextBox_filtr_len_ext.Text = filtr
                        Exit For
                    End If
                Next
                If (filtr = "") Then
                    TextBox_filtr_len_ext.Text = "10"

                Else
                    ' Same digit count and IN_7_8_GROUP_W bound as the delay editor; only the
                    ' reset value differs.
                    If (Len(filtr.TrimStart("0"c)) > 5 OrElse CInt(filtr) > IN_7_8_GROUP_W) Then
                        TextBox_filtr_len_ext.Text = "10"
                    End If
                End If
            Else
                If (filtr = "") Then TextBox_filtr_len_ext.Text = "10"
            End If

            ext_vxod_cfg(board - 1, sensor - 1).filtr = CInt(TextBox_filtr_len_ext.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_out_function_ext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_out_function_ext.SelectedIndexChanged
        Try
            ' The function index is stored first. The rest shows or hides the group checkboxes,
            ' their heading labels and the pulse-length field to match it.
            ext_vyxod_cfg(board - 1, sensor - 1).func = ComboBox_out_function_ext.SelectedIndex
            ' Functions 7 and 8 use none of the group or pulse settings. The controls are hidden,
            ' every group box is unchecked, and the pulse length is set to "0". Unchecking a
            ' checked box, or changing the length text, fires that control's own handler. So the
            ' cleared values also reach group(0) to group(7) and pulse_len in ext_vyxod_cfg.
            If (ComboBox_out_function_ext.SelectedIndex = 7) Or (ComboBox_out_function_ext.SelectedIndex = 8) Then
                Label_wired_vxod_ext.Visible = False
                Label_output_group_armed_ext.Visible = False
                Label_output_group_trevoga_ext.Visible = False
                Label_check_group_ext.Visible = False
                CheckBox_output_gr1_ext.Visible = False
                CheckBox_output_gr2_ext.Visible = False
                CheckBox_output_gr3_ext.Visible = False
                CheckBox_output_gr4_ext.Visible = False
                CheckBox_output_gr5_ext.Visible = False
                CheckBox_output_gr6_ext.Visible = False
                CheckBox_output_gr7_ext.Visible = False
                CheckBox_output_gr8_ext.Visible = False
                CheckBox_output_gr1_ext.Checked = False
                CheckBox_output_gr2_ext.Checked = False
                CheckBox_output_gr3_ext.Checked = False
                CheckBox_output_gr4_ext.Checked = False
                CheckBox_output_gr5_ext.Checked = False
                CheckBox_output_gr6_ext.Checked = False
                CheckBox_output_gr7_ext.Checked = False
                CheckBox_output_gr8_ext.Checked = False
                Label_output_len_ext.Visible = False
                Label_output_len_ext_.Visible = False
                TextBox_output_len_ext.Visible = False
                TextBox_output_len_ext.Text = "0"
            Else
                ' Every other function, including -1 for no selection, first shows all the
                ' controls and resets the checkbox tooltips to group numbers. The checks that
                ' follow hide whatever the chosen function does not use.
                Label_wired_vxod_ext.Visible = True
                Label_output_group_armed_ext.Visible = True
                Label_output_group_trevoga_ext.Visible = True
                Label_check_group_ext.Visible = True
                CheckBox_output_gr1_ext.Visible = True
                CheckBox_output_gr2_ext.Visible = True
                CheckBox_output_gr3_ext.Visible = True
                CheckBox_output_gr4_ext.Visible = True
                CheckBox_output_gr5_ext.Visible = True
                CheckBox_output_gr6_ext.Visible = True
                CheckBox_output_gr7_ext.Visible = True
                CheckBox_output_gr8_ext.Visible = True
                Label_output_len_ext.Visible = True
                Label_output_len_ext_.Visible = True
                TextBox_output_len_ext.Visible = True
                Dim value As String
                value = "Группа-"
                ToolTip1.SetToolTip(CheckBox_output_gr1_ext, value & "1")
                ToolTip1.SetToolTip(CheckBox_output_gr2_ext, value & "2")
                ToolTip1.SetToolTip(CheckBox_output_gr3_ext, value & "3")
                ToolTip1.SetToolTip(CheckBox_output_gr4_ext, value & "4")
                ToolTip1.SetToolTip(CheckBox_output_gr5_ext, value & "5")
                ToolTip1.SetToolTip(CheckBox_output_gr6_ext, value & "6")
                ToolTip1.SetToolTip(CheckBox_output_gr7_ext, value & "7")
                ToolTip1.SetToolTip(CheckBox_output_gr8_ext, value & "8")
                ' Functions 0 and 5 show the alarm-group heading and the pulse-length field.
                If (ComboBox_out_function_ext.SelectedIndex = 0) Or (ComboBox_out_function_ext.SelectedIndex = 5) Then
                    Label_output_group_trevoga_ext.Visible = True
                    Label_output_len_ext.Visible = True
                    Label_output_len_ext_.Visible = True
                    TextBox_output_len_ext.Visible = True
                    Label_output_group_armed_ext.Visible = False
                    Label_check_group_ext.Visible = False
                    Label_wired_vxod_ext.Visible = False
                End If
                ' Function 1 shows the armed-group heading and hides the pulse length.
                If (ComboBox_out_function_ext.SelectedIndex = 1) Then
                    Label_output_group_trevoga_ext.Visible = False
                    Label_output_len_ext.Visible = False
                    Label_output_len_ext_.Visible = False
                    TextBox_output_len_ext.Visible = False
                    Label_output_group_armed_ext.Visible = True
                    Label_check_group_ext.Visible = False
                    Label_wired_vxod_ext.Visible = False
                End If
                ' Functions 2, 3 and 4 show the check-group heading together with the pulse
                ' length. Function 9, below, shows the same heading without it.
                If (ComboBox_out_function_ext.SelectedIndex = 2) Or (ComboBox_out_function_ext.SelectedIndex = 3) Or (ComboBox_out_function_ext.SelectedIndex = 4) Then
                    Label_output_group_trevoga_ext.Visible = False
                    Label_output_len_ext.Visible = True
                    Label_output_len_ext_.Visible = True
                    TextBox_output_len_ext.Visible = True
                    Label_output_group_armed_ext.Visible = False
                    Label_check_group_ext.Visible = True
                    Label_wired_vxod_ext.Visible = False
                End If
                If (ComboBox_out_function_ext.SelectedIndex = 9) Then
                    Label_output_group_trevoga_ext.Visible = False
                    Label_output_len_ext.Visible = False
                    Label_output_len_ext_.Visible = False
                    TextBox_output_len_ext.Visible = False
                    Label_output_group_armed_ext.Visible = False
                    Label_check_group_ext.Visible = True
                    Label_wired_vxod_ext.Visible = False
                End If
                ' Function 6 reuses the eight checkboxes for inputs instead of groups. The
                ' wired-input heading is shown, and the tooltips change from "Группа-N" to
                ' "Вход-N".
                If (ComboBox_out_function_ext.SelectedIndex = 6) Then
                    Label_output_group_trevoga_ext.Visible = False
                    Label_output_len_ext.Visible = False
                    Label_output_len_ext_.Visible = False
                    TextBox_output_len_ext.Visible = False
                    Label_output_group_armed_ext.Visible = False
                    Label_check_group_ext.Visible = False
                    Label_wired_vxod_ext.Visible = True
                    value = "Вход-"
                    ToolTip1.SetToolTip(CheckBox_output_gr1_ext, value & "1")
                    ToolTip1.SetToolTip(CheckBox_output_gr2_ext, value & "2")
                    ToolTip1.SetToolTip(CheckBox_output_gr3_ext, value & "3")
                    ToolTip1.SetToolTip(CheckBox_output_gr4_ext, value & "4")
                    ToolTip1.SetToolTip(CheckBox_output_gr5_ext, value & "5")
                    ToolTip1.SetToolTip(CheckBox_output_gr6_ext, value & "6")
                    ToolTip1.SetToolTip(CheckBox_output_gr7_ext, value & "7")
                    ToolTip1.SetToolTip(CheckBox_output_gr8_ext, value & "8")
                End If
            End If
        Catch ex As Exception
            ' func was written before any control changes, so it stays saved even if the UI update
            ' throws.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pulse length accepts only the leading run of digits, up to 65535. Example: "250x" stores
    ''' 250, "x250" stores 0, and "70000" is reset to 0.
    ''' </summary>
    Private Sub TextBox_output_len_ext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_output_len_ext.TextChanged
        Try
            Dim i As Integer
            Dim len_text As String = TextBox_output_len_ext.Text
            ' The empty case writes "0". That re-enters the handler with "0" before this call goes
            ' on to store it.
            Select Case len_text
                Case ""
                    If len_text = "" Then
                        TextBox_output_len_ext.Text = "0"
                    End If
                Case Else
                    For i = 1 To Len(len_text)
                        If (Mid$(len_text, i, 1) <> "0" And Mid$(len_text, i, 1) <> "1" And Mid$(len_text, i, 1) <> "2" And Mid$(len_text, i, 1) <> "3" And Mid$(len_text, i, 1) <> "4" And Mid$(len_text, i, 1) <> "5" And Mid$(len_text, i, 1) <> "6" And Mid$(len_text, i, 1) <> "7" And Mid$(len_text, i, 1) <> "8" And Mid$(len_text, i, 1) <> "9") Then
                            len_text = Mid$(len_text, 1, i - 1)
                            If i = 1 Then
                                len_text = "0"
                            End If
                            TextBox_output_len_ext.Text = len_text
                            Exit For
                        End If
                    Next i
                    If len_text = "" Then
                        TextBox_output_len_ext.Text = "0"
                    Else
                        ' Leading zeros are ignored when counting digits, and OrElse skips CInt
                        ' when there are more than five, so a long entry is reset without being
                        ' converted. The limit here is the literal 65535 rather than the
                        ' IN_7_8_GROUP_W bound used by the other numeric editors.
                        If Len(len_text.TrimStart("0"c)) > 5 OrElse CInt(len_text) > 65535 Then
                            TextBox_output_len_ext.Text = "0"
                        End If
                    End If
            End Select
            ext_vyxod_cfg(board - 1, sensor - 1).pulse_len = CInt(TextBox_output_len_ext.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub CheckBox_invert_output_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_invert_output_ext.CheckedChanged
        ' Copies the invert checkbox into the invert flag of the selected board output.
        ext_vyxod_cfg(board - 1, sensor - 1).invert = CheckBox_invert_output_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr1_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr1_ext.CheckedChanged
        ' Checkbox N writes group(N-1) of ext_vyxod_cfg. With function 6, the same flags are
        ' written by boxes whose tooltips name inputs instead of groups.
        ext_vyxod_cfg(board - 1, sensor - 1).group(0) = CheckBox_output_gr1_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr2_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr2_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(1) = CheckBox_output_gr2_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr3_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr3_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(2) = CheckBox_output_gr3_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr4_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr4_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(3) = CheckBox_output_gr4_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr5_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr5_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(4) = CheckBox_output_gr5_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr6_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr6_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(5) = CheckBox_output_gr6_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr7_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr7_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(6) = CheckBox_output_gr7_ext.Checked
    End Sub

    Private Sub CheckBox_output_gr8_ext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr8_ext.CheckedChanged
        ext_vyxod_cfg(board - 1, sensor - 1).group(7) = CheckBox_output_gr8_ext.Checked
    End Sub

    Private Sub ComboBox_output_timetable_ext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_output_timetable_ext.SelectedIndexChanged
        ' The timetable index is stored directly; -1 means nothing is selected.
        ext_vyxod_cfg(board - 1, sensor - 1).timetable = Me.ComboBox_output_timetable_ext.SelectedIndex

    End Sub

    Private Sub CheckBox_adc_group1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group1.CheckedChanged
        ' Analog-input checkboxes 1 to 8 write group(0) to group(7) of adc_cfg for the current
        ' sensor.
        adc_cfg(sensor - 1).group(0) = Me.CheckBox_adc_group1.Checked
    End Sub

    Private Sub CheckBox_adc_group2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group2.CheckedChanged
        adc_cfg(sensor - 1).group(1) = Me.CheckBox_adc_group2.Checked
    End Sub

    Private Sub CheckBox_adc_group3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group3.CheckedChanged
        adc_cfg(sensor - 1).group(2) = Me.CheckBox_adc_group3.Checked
    End Sub

    Private Sub CheckBox_adc_group4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group4.CheckedChanged
        adc_cfg(sensor - 1).group(3) = Me.CheckBox_adc_group4.Checked
    End Sub

    Private Sub CheckBox_adc_group5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group5.CheckedChanged
        adc_cfg(sensor - 1).group(4) = Me.CheckBox_adc_group5.Checked
    End Sub

    Private Sub CheckBox_adc_group6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group6.CheckedChanged
        adc_cfg(sensor - 1).group(5) = Me.CheckBox_adc_group6.Checked
    End Sub

    Private Sub CheckBox_adc_group7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group7.CheckedChanged
        adc_cfg(sensor - 1).group(6) = Me.CheckBox_adc_group7.Checked
    End Sub

    Private Sub CheckBox_adc_group8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc_group8.CheckedChanged
        adc_cfg(sensor - 1).group(7) = Me.CheckBox_adc_group8.Checked
    End Sub

    Private Sub ComboBox_adc_output_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_adc_output.SelectedIndexChanged
        ' The list position becomes the analog input's out value; -1 when nothing is selected.
        adc_cfg(sensor - 1).out = ComboBox_adc_output.SelectedIndex
    End Sub

    ''' <summary>
    ''' Lower threshold editor. It keeps the leading run of digits and uses "0" when the first
    ''' character is not a digit or the box is empty. It also resets to "0" above five significant
    ''' digits or above IN_7_8_GROUP_W. Example: "120V" keeps "120".
    ''' </summary>
    Private Sub TextBox_adc_Vmin_TextChanged(sender As Object, e As EventArgs) Handles TextBox_adc_Vmin.TextChanged
        Try
            If (TextBox_adc_Vmin.Text <> "") Then
                Dim temp_ As String = TextBox_adc_Vmin.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "0"
                        End If
                        TextBox_adc_Vmin.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                    TextBox_adc_Vmin.Text = "0"
                Else
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > IN_7_8_GROUP_W Then
                        TextBox_adc_Vmin.Text = "0"
                    End If
                End If
            Else
                If TextBox_adc_Vmin.Text = "" Then
                    TextBox_adc_Vmin.Text = "0"
                End If
            End If
            ' The validated text is assigned to Vmin as it stands; by this point it contains only
            ' digits.
            adc_cfg(sensor - 1).Vmin = TextBox_adc_Vmin.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Upper threshold editor with the same rules as TextBox_adc_Vmin, stored into Vmax.
    ''' </summary>
    Private Sub TextBox_adc_Vmax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_adc_Vmax.TextChanged
        Try
            If (TextBox_adc_Vmax.Text <> "") Then
                Dim temp_ As String = TextBox_adc_Vmax.Text
                Dim ii As Integer
                Dim a As String
                For ii = 1 To Len(temp_)
                    a = Mid$(temp_, ii, 1)
                    If (a <> "0" And a <> "1" And a <> "2" And a <> "3" And a <> "4" And a <> "5" And a <> "6" And a <> "7" And a <> "8" And a <> "9") Then
                        temp_ = Mid$(temp_, 1, ii - 1)
                        If ii = 1 Then
                            temp_ = "0"
                        End If
                        TextBox_adc_Vmax.Text = temp_
                        Exit For
                    End If
                Next
                If temp_ = "" Then
                    TextBox_adc_Vmax.Text = "0"
                Else
                    If Len(temp_.TrimStart("0"c)) > 5 OrElse CInt(temp_) > IN_7_8_GROUP_W Then
                        TextBox_adc_Vmax.Text = "0"
                    End If
                End If
            Else
                If TextBox_adc_Vmax.Text = "" Then
                    TextBox_adc_Vmax.Text = "0"
                End If
            End If
            adc_cfg(sensor - 1).Vmax = TextBox_adc_Vmax.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_adc1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_adc1.CheckedChanged
        ' adc1 and tamper are kept opposite to each other. Checking adc1 unchecks tamper. Tamper's
        ' handler then sets adc1 to Not False, which it already is. CheckedChanged fires only on a
        ' real change, so the pair settles after one round.
        CheckBox_tamper.Checked = Not CheckBox_adc1.Checked
    End Sub

    Private Sub CheckBox_tamper_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_tamper.CheckedChanged
        ' Mirror of the handler above, so either box can start the swap.
        CheckBox_adc1.Checked = Not CheckBox_tamper.Checked
    End Sub

    Private Sub CheckBox_expert_1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_1.CheckedChanged
        Try
            ' Expert sockets are numbered across blocks of eight. Example: block 2, sensor 3 reads
            ' expert_cfg(2 + 8) = expert_cfg(10).
            Dim byte_ As Integer = expert_cfg(sensor - 1 + (block - 1) * 8).code
            ' The code is taken apart from the top bit down. Each step divides by the next power
            ' of two and subtracts that power when the quotient is 1. Bits 128, 64 and 32 are
            ' removed only so the lower bits can be reached.
            Dim temp As Integer = byte_ \ 128
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 64
            Else
                byte_ = CByte(byte_ - 128)
                temp = byte_ \ 64
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 32
            Else
                byte_ = CByte(byte_ - 64)
                temp = byte_ \ 32
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 16
            Else
                byte_ = CByte(byte_ - 32)
                temp = byte_ \ 16
            End If
            Dim expert5 As Boolean
            If temp = 1 Then
                expert5 = True
            Else
                expert5 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 8
            Else
                byte_ = CByte(byte_ - 16)
                temp = byte_ \ 8
            End If
            Dim expert4 As Boolean
            If temp = 1 Then
                expert4 = True
            Else
                expert4 = False
            End If
            ' From here down, each quotient of 1 sets one of the flags for bits 4, 2 and 1, with
            ' the remainder passed on. Example: 5 gives 5\4 = 1, then 1\2 = 0, then 1\1 = 1.
            If temp = 0 Then
                temp = byte_ \ 4
            Else
                byte_ = CByte(byte_ - 8)
                temp = byte_ \ 4
            End If
            Dim expert3 As Boolean
            If temp = 1 Then
                expert3 = True
            Else
                expert3 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 2
            Else
                byte_ = CByte(byte_ - 4)
                temp = byte_ \ 2
            End If
            Dim expert2 As Boolean
            If temp = 1 Then
                expert2 = True
            Else
                expert2 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 1
            Else
                byte_ = CByte(byte_ - 2)
                temp = byte_ \ 1
            End If
            Dim expert1 As Boolean
            If temp = 1 Then
                expert1 = True
            Else
                expert1 = False
            End If
            ' The new code keeps bits 8, 4, 2 and 1 of the old one and takes bit 16 from the
            ' checkbox; bits 128, 64 and 32 end up clear. Example: old code 181 (128+32+16+4+1)
            ' becomes 4+1 = 5 with the box unchecked, or 21 with it checked.
            Dim value As Integer = 0
            If CheckBox_expert_1.Checked Then
                value += 16
            End If
            If expert4 Then
                value += 8
            End If
            If expert3 Then
                value += 4
            End If
            If expert2 Then
                value += 2
            End If
            If expert1 Then
                value += 1
            End If
            ' The Catch below is empty, so any exception is swallowed without a message. Because
            ' this write is the last step, a failure leaves the old code in place.
            expert_cfg(sensor - 1 + (block - 1) * 8).code = value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox_expert_sync_out_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_sync_out.CheckedChanged
        ' sync uses the same block-and-sensor index as the expert code above.
        expert_cfg(sensor - 1 + (block - 1) * 8).sync = Me.CheckBox_expert_sync_out.Checked

    End Sub

    ''' <summary>
    ''' Clicking the state label sends a command only while client_start is True. If the label text
    ''' contains "ВКЛ", the message carries *#20;. Otherwise, if it contains "выкл", it carries
    ''' *#29;. Text with neither word sends nothing.
    ''' </summary>
    Private Sub Label_output_2_state_Click(sender As Object, e As EventArgs) Handles Label_output_2_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_2_state.Text, str2)
            If res > 0 Then
                ' The message is built as: an opening brace, TextBox_imei, "/COMMAND:",
                ' TextBox_code_ followed by the command, a fixed trailer tag and a closing brace,
                ' then a newline.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#20;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                ' "ВКЛ" is tested first, so a label containing both words sends the first command.
                str2 = "выкл"
                res = InStr(Label_output_2_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#29;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            ' Errors from sending, for example when connClient fails, are shown in a message box
            ' and nothing is retried.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for output 3: *#30; or *#39;. Across outputs 2 to 8, the command number is the
    ''' output number followed by 0 for the first text or 9 for "выкл".
    ''' </summary>
    Private Sub Label_output_3_state_Click(sender As Object, e As EventArgs) Handles Label_output_3_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_3_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#30;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_3_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#39;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Output 4: *#40; when the label contains "ВКЛ", *#49; when it contains "выкл", and only while
    ''' client_start is True.
    ''' </summary>
    Private Sub Label_output_4_state_Click(sender As Object, e As EventArgs) Handles Label_output_4_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_4_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#40;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_4_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#49;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Output 5: *#50; for "ВКЛ", *#59; for "выкл".
    ''' </summary>
    Private Sub Label_output_5_state_Click(sender As Object, e As EventArgs) Handles Label_output_5_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_5_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#50;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_5_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#59;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Output 6: *#60; for "ВКЛ", *#69; for "выкл".
    ''' </summary>
    Private Sub Label_output_6_state_Click(sender As Object, e As EventArgs) Handles Label_output_6_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_6_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#60;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_6_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#69;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Output 7: *#70; for "ВКЛ", *#79; for "выкл".
    ''' </summary>
    Private Sub Label_output_7_state_Click(sender As Object, e As EventArgs) Handles Label_output_7_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_7_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#70;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_7_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#79;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Output 8: *#80; for "ВКЛ", *#89; for "выкл". The label text is the only state consulted, so
    ''' its wording decides which command goes out.
    ''' </summary>
    Private Sub Label_output_8_state_Click(sender As Object, e As EventArgs) Handles Label_output_8_state.Click
        Try
            Dim res As Integer
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            res = InStr(Label_output_8_state.Text, str2)
            If res > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#80;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                res = InStr(Label_output_8_state.Text, str2)
                If res > 0 Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#89;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The two calls run in this order, so whatever set_default changes is already in place when
    ''' refresh_config runs.
    ''' </summary>
    Private Sub Button_default_Click(sender As Object, e As EventArgs) Handles Button_default.Click
        Call set_default()
        Call refresh_config()
    End Sub
End Class
