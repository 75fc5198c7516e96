' Filters edits to the code, APN and GPRS period fields, and copies owner and output settings from
' the form into the owner_cfg or vyxod_cfg entry at index sensor - 1, so the entry written is
' whichever one sensor selects when the event fires. The text handlers correct the input by
' assigning to the control's Text, which raises TextChanged again, so each of them also runs on
' its own corrected result. The output function handler stores the chosen index and shows or hides
' the timetable, group and length controls to match it. Exceptions are shown in a message box and
' are not passed on.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "Константы для ввода"
#End Region
    ''' <summary>
    ''' Keeps the code field to at most four decimal digits. Input is cut at the first non-digit,
    ''' and if that is the very first character the field is reset to 1234 rather than left empty. A
    ''' digit-only entry longer than four is also reset to 1234 rather than trimmed, so 12345 gives
    ''' 1234, 12a gives 12, and a5 gives 1234.
    ''' </summary>
    Private Sub TextBox_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_code.TextChanged
        Try
            Dim i, inputLen As Integer
            Dim input As String

            input = TextBox_code.Text
            ' An empty box is left alone, so the code field can be cleared completely.
            If input <> "" Then
                inputLen = Len(input)
                For i = 1 To inputLen
                    ' The chained comparisons accept only the ASCII digits 0 to 9. And does not
                    ' short-circuit, so every comparison runs for each character.
                    If Mid(input, i, 1) <> "0" And Mid(input, i, 1) <> "1" And Mid(input, i, 1) <> "2" And Mid(input, i, 1) <> "3" And Mid(input, i, 1) <> "4" And Mid(input, i, 1) <> "5" And Mid(input, i, 1) <> "6" And Mid(input, i, 1) <> "7" And Mid(input, i, 1) <> "8" And Mid(input, i, 1) <> "9" Then
                        input = Mid(input, 1, i - 1)
                        If i = 1 Then
                            input = "1234"
                        End If
                        TextBox_code.Text = input
                        Exit For
                    End If
                Next

                If input = "" Then
                Else
                    ' The length test sees the value after truncation, so a cut entry is judged on
                    ' its valid prefix.
                    If Len(input) > 4 Then TextBox_code.Text = "1234"
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Limits the APN to characters whose Asc code lies in one of three ranges bounded by 32,
    ''' OWNER8_PHONE_W8, PIN_CODE_W1, 96, 97 and 126, and to at most 31 characters.
    ''' </summary>
    Private Sub TextBox_APN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_APN.TextChanged
        Try
            Dim i, ch As Integer
            Dim inp As String
            inp = TextBox_APN.Text
            If inp <> "" Then
                Dim max = Len(inp)

                ' The loop walks the snapshot inp, not the live text. Each rejected character
                ' truncates the control just before its position. A later cut at a higher position
                ' takes a prefix of text that is already shorter, so the first rejected character
                ' sets the final length.
                For i = 1 To max
                    If Len(inp) <> 0 Then
                        Dim kkk = Asc(Mid(inp, i, 1))
                        If (kkk >= 32 And kkk <= OWNER8_PHONE_W8) Or (kkk >= PIN_CODE_W1 And kkk <= 96) Or (kkk >= 97 And kkk <= 126) Then

                        Else
                            TextBox_APN.Text = Mid(TextBox_APN.Text, 1, i - 1)
                        End If
                    End If

                Next
                ' The 31-character cap is applied after filtering, so text is cut at a bad
                ' character first and then capped.
                If Len(TextBox_APN.Text) > 31 Then TextBox_APN.Text = Mid(TextBox_APN.Text, 1, 31)
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_output_state_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_state.CheckedChanged
        ' Stores the check state in the vyxod_cfg entry chosen by sensor, with sensor used as a
        ' one-based position.
        vyxod_cfg(sensor - 1).state = CheckBox_output_state.Checked
    End Sub

    ''' <summary>
    ''' Keeps the GPRS period to digits and never leaves the field empty. Any non-digit cuts the
    ''' text at that point, and an empty result becomes 0.
    ''' </summary>
    Private Sub TextBox_gprs_period_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_gprs_period.TextChanged
        Try
            Dim gg As String
            Dim i As Integer
            gg = TextBox_gprs_period.Text
            If gg <> "" Then
                For i = 1 To Len(gg)
                    If Mid(gg, i, 1) <> "0" And Mid(gg, i, 1) <> "1" And Mid(gg, i, 1) <> "2" And Mid(gg, i, 1) <> "3" And Mid(gg, i, 1) <> "4" And Mid(gg, i, 1) <> "5" And Mid(gg, i, 1) <> "6" And Mid(gg, i, 1) <> "7" And Mid(gg, i, 1) <> "8" And Mid(gg, i, 1) <> "9" Then
                        gg = Mid(gg, 1, i - 1)
                        ' A non-digit in the first position leaves an empty prefix, so 0 is
                        ' written instead.
                        If i = 1 Then
                            gg = "0"
                        End If
                        TextBox_gprs_period.Text = gg
                        Exit For
                    End If
                Next

                If gg = "" Then
                    TextBox_gprs_period.Text = "0"
                Else
                    ' A value above 99 is divided by ten, not clamped. For 123 the assignment
                    ' writes 12.3 as text. That raises this handler again, the decimal separator
                    ' fails the digit test, and the text is cut to 12.
                    If Val(gg) > 99 Then
                        TextBox_gprs_period.Text = Val(gg) / 10
                    End If
                End If
            Else
                ' Clearing the box entirely also writes 0 back.
                If gg = "" Then TextBox_gprs_period.Text = "0"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_owner_ring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_ring.CheckedChanged
        ' Each owner check box writes straight into the owner_cfg entry chosen by sensor. The
        ' three owner handlers differ only in the field they set.
        owner_cfg(sensor - 1).ring = CheckBox_owner_ring.Checked

    End Sub

    Private Sub CheckBox_owner_sms_arm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_arm.CheckedChanged
        owner_cfg(sensor - 1).sms_arm = CheckBox_owner_sms_arm.Checked

    End Sub

    Private Sub CheckBox_owner_sms_disarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_disarm.CheckedChanged
        owner_cfg(sensor - 1).sms_disarm = CheckBox_owner_sms_disarm.Checked
    End Sub

    Private Sub ComboBox_out_function_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_out_function.SelectedIndexChanged
        Try
            ' The raw SelectedIndex is stored as the function code, so the item order in
            ' ComboBox_out_function defines the stored values. With no selection, SelectedIndex is
            ' -1, and that value is stored.
            vyxod_cfg(sensor - 1).func = Me.ComboBox_out_function.SelectedIndex
            ' Functions 0, 5 and 9 show the timetable selector. Any other index hides it and
            ' resets it to its first entry, so a hidden timetable selector is left at index 0.
            If Me.ComboBox_out_function.SelectedIndex = 0 Or Me.ComboBox_out_function.SelectedIndex = 5 _
                Or Me.ComboBox_out_function.SelectedIndex = 9 Then
                Me.Label_output_timetable.Visible = True
                Me.ComboBox_output_timetable.Visible = True
            Else
                Me.Label_output_timetable.Visible = False
                Me.ComboBox_output_timetable.Visible = False
                Me.ComboBox_output_timetable.SelectedIndex = 0

            End If
            ' Functions 7, 8 and the one numbered devision hide the whole group and length block.
            ' They also clear the eight group boxes and set the length to 0, so no earlier group
            ' or length selection carries over to these functions.
            If Me.ComboBox_out_function.SelectedIndex = 7 Or Me.ComboBox_out_function.SelectedIndex = 8 _
                Or Me.ComboBox_out_function.SelectedIndex = devision Then
                Me.Label_wired_vxod.Visible = False
                Me.Label_output_group_armed.Visible = False
                Me.Label_output_group_trevoga.Visible = False
                Me.Label_check_group.Visible = False
                Me.CheckBox_output_gr1.Visible = False
                Me.CheckBox_output_gr2.Visible = False
                Me.CheckBox_output_gr3.Visible = False
                Me.CheckBox_output_gr4.Visible = False
                Me.CheckBox_output_gr5.Visible = False
                Me.CheckBox_output_gr6.Visible = False
                Me.CheckBox_output_gr7.Visible = False
                Me.CheckBox_output_gr8.Visible = False
                Me.CheckBox_output_gr1.Checked = False
                Me.CheckBox_output_gr2.Checked = False
                Me.CheckBox_output_gr3.Checked = False
                Me.CheckBox_output_gr4.Checked = False
                Me.CheckBox_output_gr5.Checked = False
                Me.CheckBox_output_gr6.Checked = False
                Me.CheckBox_output_gr7.Checked = False
                Me.CheckBox_output_gr8.Checked = False
                Me.Label_output_len.Visible = False
                Me.Label_output_len_.Visible = False
                Me.TextBox_output_len.Visible = False
                Me.TextBox_output_len.Text = "0"

            Else
                ' Every other function first shows the full block with Группа- tooltips, and the
                ' index checks below then narrow which labels and length controls stay visible.
                ' The eight group check boxes stay visible in all of these cases. An index matched
                ' by none of the checks, such as -1, keeps everything shown.
                Me.Label_wired_vxod.Visible = True
                Me.Label_output_group_armed.Visible = True
                Me.Label_output_group_trevoga.Visible = True
                Me.Label_check_group.Visible = True
                Me.CheckBox_output_gr1.Visible = True
                Me.CheckBox_output_gr2.Visible = True
                Me.CheckBox_output_gr3.Visible = True
                Me.CheckBox_output_gr4.Visible = True
                Me.CheckBox_output_gr5.Visible = True
                Me.CheckBox_output_gr6.Visible = True
                Me.CheckBox_output_gr7.Visible = True
                Me.CheckBox_output_gr8.Visible = True

                Me.Label_output_len.Visible = True
                Me.Label_output_len_.Visible = True
                Me.TextBox_output_len.Visible = True
                Dim outp_group = "Группа-"
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr1, outp_group & "1")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr2, outp_group & "2")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr3, outp_group & "3")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr4, outp_group & "4")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr5, outp_group & "5")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr6, outp_group & "6")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr7, outp_group & "7")
                Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr8, outp_group & "8")
                ' Functions 0 and 5 keep the alarm group label and the length field.
                If Me.ComboBox_out_function.SelectedIndex = 0 Or Me.ComboBox_out_function.SelectedIndex = 5 Then
                    Me.Label_output_group_trevoga.Visible = True
                    Me.Label_output_len.Visible = True
                    Me.Label_output_len_.Visible = True
                    Me.TextBox_output_len.Visible = True
                    Me.Label_output_group_armed.Visible = False
                    Me.Label_check_group.Visible = False
                    Me.Label_wired_vxod.Visible = False
                End If
                ' Function 1 shows only the armed group label and hides the length field.
                If Me.ComboBox_out_function.SelectedIndex = 1 Then
                    Me.Label_output_group_trevoga.Visible = False
                    Me.Label_output_len.Visible = False
                    Me.Label_output_len_.Visible = False
                    Me.TextBox_output_len.Visible = False
                    Me.Label_output_group_armed.Visible = True
                    Me.Label_check_group.Visible = False
                    Me.Label_wired_vxod.Visible = False
                End If
                ' Functions 2, 3 and 4 show the check group label together with the length field.
                If Me.ComboBox_out_function.SelectedIndex = 2 Or Me.ComboBox_out_function.SelectedIndex = 3 Or Me.ComboBox_out_function.SelectedIndex = 4 Then
                    Me.Label_output_group_trevoga.Visible = False
                    Me.Label_output_len.Visible = True
                    Me.Label_output_len_.Visible = True
                    Me.TextBox_output_len.Visible = True
                    Me.Label_output_group_armed.Visible = False
                    Me.Label_check_group.Visible = True
                    Me.Label_wired_vxod.Visible = False
                End If
                ' Function 9 shows the check group label but no length field.
                If Me.ComboBox_out_function.SelectedIndex = 9 Then
                    Me.Label_output_group_trevoga.Visible = False
                    Me.Label_output_len.Visible = False
                    Me.Label_output_len_.Visible = False
                    Me.TextBox_output_len.Visible = False
                    Me.Label_output_group_armed.Visible = False
                    Me.Label_check_group.Visible = True
                    Me.Label_wired_vxod.Visible = False
                End If
                ' Function 6 replaces the tooltips set above with Вход- ones, so the same eight
                ' check boxes stand for inputs rather than groups.
                If Me.ComboBox_out_function.SelectedIndex = 6 Then
                    Me.Label_output_group_trevoga.Visible = False
                    Me.Label_output_len.Visible = False
                    Me.Label_output_len_.Visible = False
                    Me.TextBox_output_len.Visible = False
                    Me.Label_output_group_armed.Visible = False
                    Me.Label_check_group.Visible = False
                    Me.Label_wired_vxod.Visible = True
                    outp_group = "Вход-"
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr1, outp_group & "1")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr2, outp_group & "2")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr3, outp_group & "3")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr4, outp_group & "4")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr5, outp_group & "5")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr6, outp_group & "6")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr7, outp_group & "7")
                    Me.ToolTip1.SetToolTip(Me.CheckBox_output_gr8, outp_group & "8")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_arm_control_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_arm_wire_control.CheckedChanged

    End Sub

    Private Sub CheckBox_clear_buffer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_clear_buffer.CheckedChanged

    End Sub

    Private Sub CheckBox_arm_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_arm_silent.CheckedChanged

    End Sub
End Class
