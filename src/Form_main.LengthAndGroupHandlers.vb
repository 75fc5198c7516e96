Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "Global variables"

#End Region

    ''' <summary>
    ''' Keeps the field a whole number from 0 to 65535, with default 60. Text is cut at the first
    ''' non-digit: "12a5" becomes "12", while "a5", "" and "70000" become "60". A leading minus sign
    ''' counts as a non-digit, so negative values fall back to the default.
    ''' </summary>
    Private Sub TextBox_Sirena_Len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Sirena_Len.TextChanged
        ' The whole check sits in one Try, so an exception at any step ends the handler with a
        ' message box and leaves the box holding whatever text it last received.
        Try
            Dim i As Integer
            Dim s As String
            ' s is a working copy. The cut and the range check act on it, and only the explicit
            ' Text assignments change what the box shows.
            s = TextBox_Sirena_Len.Text
            If s <> "" Then
                ' Mid counts from 1, so i runs from 1 to the length and each pass looks at one
                ' character, stopping at the first non-digit.
                For i = 1 To Len(s)
                    ' Only the ASCII characters 0 to 9 pass. Other Unicode digits count as
                    ' non-digits and cut the text.
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        ' Mid with length 0 gives "", so a bad first character leaves nothing. The
                        ' next line replaces that with the default.
                        s = Mid(s, 1, i - 1)
                        ' Example: "12a5" stops at i = 3 and keeps Mid(s, 1, 2) = "12", while "a5"
                        ' stops at i = 1 and takes "60".
                        If i = 1 Then s = "60"
                        ' Setting Text raises TextChanged again, so this handler re-enters with
                        ' the corrected text before the outer call continues.
                        TextBox_Sirena_Len.Text = s
                        ' After the cut, this call goes on to the range check with its own copy of
                        ' s. For "70000x" the cut gives "70000", the re-entered call resets the
                        ' box to "60", and this call then writes "60" again.
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_Sirena_Len.Text = "60"
                Else
                    ' A digit string with more than five significant digits is past the range,
                    ' so it is reset to the default before CInt is reached.
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > 65535) Then
                        TextBox_Sirena_Len.Text = "60"
                    End If
                End If
            Else
                ' An empty box, for example after the user deletes everything, is refilled at
                ' once, so the field never stays blank.
                If s = "" Then TextBox_Sirena_Len.Text = "60"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rules as the siren field, with range 0 to 65535. The default depends on sensor: 1000
    ''' when it equals devision, otherwise 10.
    ''' </summary>
    Private Sub TextBox_filtr_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_len.TextChanged
        Try
            Dim i As Integer
            Dim s As String
            ' The same working-copy approach as the siren field is used, but each reset picks its
            ' default from the current sensor.
            s = TextBox_filtr_len.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        If i = 1 Then
                            ' sensor is compared with devision on every reset, so one box can fall
                            ' back to different values depending on which sensor is shown.
                            If sensor = (devision) Then
                                s = "1000"
                            Else
                                s = "10"
                            End If
                        End If
                        ' This assignment re-enters the handler, which runs the range check and
                        ' the store on the cut text before this call continues.
                        TextBox_filtr_len.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    If (sensor = (devision)) Then
                        TextBox_filtr_len.Text = "1000"
                    Else
                        TextBox_filtr_len.Text = "10"
                    End If
                Else
                    ' Example: "80000" has five significant digits but converts to 80000, above
                    ' 65535, so it is replaced by "1000" or "10".
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > 65535) Then
                        If (sensor = (devision)) Then
                            TextBox_filtr_len.Text = "1000"
                        Else
                            TextBox_filtr_len.Text = "10"
                        End If
                    End If
                End If
            Else
                If s = "" Then
                    If (sensor = (devision)) Then
                        TextBox_filtr_len.Text = "1000"
                    Else
                        TextBox_filtr_len.Text = "10"
                    End If
                End If
            End If
            ' This runs on both the re-entered call and the outer call, so the config ends up with
            ' the final corrected text. It is skipped if validation threw.
            vxod_cfg(sensor - 1).filtr = TextBox_filtr_len.Text
        Catch ex As Exception
            ' A failure here also skips the store into vxod_cfg, so the config keeps its earlier
            ' value.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rules, with range 0 to 65535 and default 6000. The value goes into filtr_low of the
    ''' current input.
    ''' </summary>
    Private Sub TextBox_filtr_AKB_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_filtr_AKB_len.TextChanged

        Try
            Dim i As Integer
            Dim s As String
            ' Unlike the filter box, the default here is fixed and does not depend on devision.
            s = TextBox_filtr_AKB_len.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' Example: "5k" keeps "5", while "k5" becomes "6000".
                        If i = 1 Then s = "6000"
                        TextBox_filtr_AKB_len.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_filtr_AKB_len.Text = "6000"
                Else
                    ' "099999" trims to "99999", which has five digits, converts to 99999, is
                    ' above 65535 and falls back to "6000".
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > 65535) Then
                        TextBox_filtr_AKB_len.Text = "6000"
                    End If
                End If
            Else
                If s = "" Then TextBox_filtr_AKB_len.Text = "6000"
            End If
            ' Only filtr_low of the current sensor's element is written here. The filtr field set
            ' by the filter-length box is left as it is.
            vxod_cfg(sensor - 1).filtr_low = TextBox_filtr_AKB_len.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same rules with the narrower range 0 to IN_7_8_GROUP_W (255) and default 30.
    ''' </summary>
    Private Sub TextBox_vxod_timeout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_vxod_timeout.TextChanged
        Try
            Dim i As Integer
            Dim s As String
            s = TextBox_vxod_timeout.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' Example: "3x" keeps "3", while "x3" becomes "30".
                        If i = 1 Then s = "30"
                        TextBox_vxod_timeout.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_vxod_timeout.Text = "30"
                Else
                    ' IN_7_8_GROUP_W narrows the range, so "256" is reset to "30" while "255" is
                    ' kept. The five-digit length test still keeps CInt away from very long
                    ' strings.
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > IN_7_8_GROUP_W) Then
                        TextBox_vxod_timeout.Text = "30"
                    End If
                End If
            Else
                If s = "" Then TextBox_vxod_timeout.Text = "30"
            End If
            ' By this point the text holds only digits within range or the default, so CInt cannot
            ' fail here.
            vxod_cfg(sensor - 1).timeout = CInt(TextBox_vxod_timeout.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rules as the input timeout: range 0 to 255, default 30. The value is stored for the
    ''' current radio item.
    ''' </summary>
    Private Sub TextBox_radio_timeout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_radio_timeout.TextChanged
        ' This handler has the same structure as the input timeout, but the result goes into the
        ' radio record.
        Try
            Dim i As Integer
            Dim s As String
            s = TextBox_radio_timeout.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' Example: "9z" keeps "9", while "z9" becomes "30".
                        If i = 1 Then s = "30"
                        TextBox_radio_timeout.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_radio_timeout.Text = "30"
                Else
                    ' "300" converts to 300, above the 255 limit, and becomes "30". "0" is
                    ' accepted as a valid timeout.
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > IN_7_8_GROUP_W) Then
                        TextBox_radio_timeout.Text = "30"
                    End If
                End If
            Else
                If s = "" Then TextBox_radio_timeout.Text = "30"
            End If
            ' CInt turns the checked text into a number before it is stored, so "007" is stored as
            ' 7 at the same sensor - 1 index used by the other records.
            radio_cfg(sensor - 1).timeout = CInt(TextBox_radio_timeout.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' These checkbox handlers have no Try, so an exception from the indexed store is not caught
    ''' here and goes back to the code that raised the event.
    ''' </summary>
    Private Sub CheckBox_termo_silent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_termo_silent.CheckedChanged
        ' The flag is copied on every change, so the stored value follows each toggle with no
        ' separate save step.
        termo_cfg(sensor - 1).silent = CheckBox_termo_silent.Checked
    End Sub
    Private Sub CheckBox_termo_24h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_termo_24h.CheckedChanged
        ' The _24h flag goes to the same termo_cfg element as the silent flag, chosen by the
        ' current sensor.
        termo_cfg(sensor - 1)._24h = CheckBox_termo_24h.Checked
    End Sub
    ''' <summary>
    ''' Same rules, with range 0 to 65535 and default 0.
    ''' </summary>
    Private Sub TextBox_output_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_output_len.TextChanged
        ' The default here is "0", which is itself a valid value.
        Try
            Dim i As Integer
            Dim s As String
            s = TextBox_output_len.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' "x9" and "" both end as "0", and the re-entered call then accepts "0"
                        ' unchanged.
                        If i = 1 Then s = "0"
                        TextBox_output_len.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_output_len.Text = "0"
                Else
                    ' "65535" is kept as the largest pulse length, while "99999" falls back to
                    ' "0".
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > 65535) Then
                        TextBox_output_len.Text = "0"
                    End If
                End If
            Else
                If s = "" Then TextBox_output_len.Text = "0"
            End If
            ' The text goes into pulse_len of the current output after both passes, so the last
            ' write holds the corrected value.
            vyxod_cfg(sensor - 1).pulse_len = TextBox_output_len.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Boxes gr1 to gr8 map to group(0) to group(7) of the current output.
    ''' </summary>
    Private Sub CheckBox_output_gr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr1.CheckedChanged
        ' Each of the eight boxes writes only its own group element, so toggling one box leaves
        ' the other seven flags as they were.
        vyxod_cfg(sensor - 1).group(0) = CheckBox_output_gr1.Checked
    End Sub
    Private Sub CheckBox_output_gr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr2.CheckedChanged
        vyxod_cfg(sensor - 1).group(1) = CheckBox_output_gr2.Checked
    End Sub
    Private Sub CheckBox_output_gr3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr3.CheckedChanged
        vyxod_cfg(sensor - 1).group(2) = CheckBox_output_gr3.Checked
    End Sub
    Private Sub CheckBox_output_gr4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr4.CheckedChanged
        vyxod_cfg(sensor - 1).group(3) = CheckBox_output_gr4.Checked
    End Sub
    Private Sub CheckBox_output_gr5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr5.CheckedChanged
        vyxod_cfg(sensor - 1).group(4) = CheckBox_output_gr5.Checked
    End Sub
    Private Sub CheckBox_output_gr6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr6.CheckedChanged
        vyxod_cfg(sensor - 1).group(5) = CheckBox_output_gr6.Checked
    End Sub
    Private Sub CheckBox_output_gr7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr7.CheckedChanged
        vyxod_cfg(sensor - 1).group(6) = CheckBox_output_gr7.Checked
    End Sub
    Private Sub CheckBox_output_gr8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_output_gr8.CheckedChanged
        ' Box gr8 writes group(7), the last of the eight elements these handlers touch.
        vyxod_cfg(sensor - 1).group(7) = CheckBox_output_gr8.Checked
    End Sub
    Private Sub CheckBox_vxod_norma_event_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_vxod_norma_event.CheckedChanged
        ' norma_event is stored in the same vxod_cfg element that the timeout, invert, sms and
        ' ring handlers write.
        vxod_cfg(sensor - 1).norma_event = CheckBox_vxod_norma_event.Checked
    End Sub
    ''' <summary>
    ''' Index 1 sets invert and index 0 clears it. Any other index, such as -1 when nothing is
    ''' selected, leaves the stored value unchanged.
    ''' </summary>
    Private Sub ComboBox_invert_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_invert.SelectedIndexChanged
        ' The two tests are separate If lines, so each index is checked on its own and at most one
        ' of them writes.
        If ComboBox_invert.SelectedIndex = 1 Then vxod_cfg(sensor - 1).invert = True
        If ComboBox_invert.SelectedIndex = 0 Then vxod_cfg(sensor - 1).invert = False
    End Sub
    Private Sub CheckBox_sms_owner_denied_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_owner_denied.CheckedChanged
        ' The current sensor value picks which owner_cfg element receives the SMS flag.
        owner_cfg(sensor - 1).sms_denied = CheckBox_sms_owner_denied.Checked
    End Sub
    Private Sub CheckBox_dtmf_owner_denied_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_dtmf_owner_denied.CheckedChanged
        ' The DTMF flag sits in the same owner element as the SMS flag and is written
        ' independently of it.
        owner_cfg(sensor - 1).dtmf_denied = CheckBox_dtmf_owner_denied.Checked
    End Sub
    ''' <summary>
    ''' Same rules, with range 0 to 65535 and default 0.
    ''' </summary>
    Private Sub TextBox_balance_level_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_balance_level.TextChanged
        ' The same cut, default and range rules apply here, but nothing is written to a config
        ' array.
        Try
            Dim i As Integer
            Dim s As String
            s = TextBox_balance_level.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' Example: "b12" becomes "0", while "12b" becomes "12".
                        If i = 1 Then s = "0"
                        TextBox_balance_level.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_balance_level.Text = "0"
                Else
                    ' "70000" has five significant digits, converts above 65535 and is reset to
                    ' "0".
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > 65535) Then
                        TextBox_balance_level.Text = "0"
                    End If
                End If
            Else
                ' The checked text stays only in the box's Text. Unlike the filter and output
                ' handlers, this handler writes nothing into a config array.
                If s = "" Then TextBox_balance_level.Text = "0"
            End If
        Catch ex As Exception
            ' A failure leaves the text as it last stood, because nothing else depends on this
            ' handler's result.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CheckBox_sms_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_radio.CheckedChanged
        ' The radio SMS flag is stored per sensor in radio_cfg, next to the radio timeout.
        radio_cfg(sensor - 1).sms = CheckBox_sms_radio.Checked
    End Sub
    Private Sub CheckBox_ring_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_radio.CheckedChanged
        ' The radio ring flag is written into the same radio_cfg element.
        radio_cfg(sensor - 1).ring = CheckBox_ring_radio.Checked
    End Sub
    Private Sub CheckBox_sms_vxod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sms_vxod.CheckedChanged
        ' The input SMS flag goes to vxod_cfg, which is a separate record from the radio flag even
        ' at the same index.
        vxod_cfg(sensor - 1).sms = CheckBox_sms_vxod.Checked
    End Sub
    Private Sub CheckBox_ring_vxod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ring_vxod.CheckedChanged
        ' The input ring flag goes to the same vxod_cfg element as the input SMS flag.
        vxod_cfg(sensor - 1).ring = CheckBox_ring_vxod.Checked
    End Sub
    Private Sub CheckBox_owner_sms_jumming_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_owner_sms_jumming.CheckedChanged
        ' sms_jumming is stored in owner_cfg alongside the owner's SMS and DTMF flags.
        owner_cfg(sensor - 1).sms_jumming = CheckBox_owner_sms_jumming.Checked
    End Sub
    ''' <summary>
    ''' Same rules, with range 0 to 255 and default 0.
    ''' </summary>
    Private Sub TextBox_jumming_beep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_jumming_beep.TextChanged
        ' The cut and range rules are the same as in the other boxes, with "0" as the default.
        Try
            Dim i As Integer
            Dim s As String
            s = TextBox_jumming_beep.Text
            If s <> "" Then
                For i = 1 To Len(s)
                    If Mid(s, i, 1) <> "0" And Mid(s, i, 1) <> "1" And Mid(s, i, 1) <> "2" And Mid(s, i, 1) <> "3" And Mid(s, i, 1) <> "4" And Mid(s, i, 1) <> "5" And Mid(s, i, 1) <> "6" And Mid(s, i, 1) <> "7" And Mid(s, i, 1) <> "8" And Mid(s, i, 1) <> "9" Then
                        s = Mid(s, 1, i - 1)
                        ' Example: "q4" becomes "0", while "4q" becomes "4".
                        If i = 1 Then s = "0"
                        TextBox_jumming_beep.Text = s
                        Exit For
                    End If
                Next
                If s = "" Then
                    TextBox_jumming_beep.Text = "0"
                Else
                    ' The range is capped by IN_7_8_GROUP_W, so "256" is reset to "0" and "255" is
                    ' kept.
                    If (Len(s.TrimStart("0"c)) > 5 OrElse CInt(s) > IN_7_8_GROUP_W) Then
                        TextBox_jumming_beep.Text = "0"
                    End If
                End If
            Else
                ' As with the balance level, nothing is stored into a config array here, and the
                ' value stays in the box's Text.
                If s = "" Then TextBox_jumming_beep.Text = "0"
            End If
        Catch ex As Exception
            ' This handler reports errors the same way as the other text boxes in this class, with
            ' the exception message in a box.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
