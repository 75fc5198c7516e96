' Event handlers of the main form that copy each edited control into the configuration record of
' the currently selected entry, plus a configuration download and a checksum test. Each checkbox,
' combo and text handler writes into vxod_cfg, owner_cfg or radio_cfg at index sensor - 1, so
' sensor must hold a one-based number inside those arrays before any control changes. Text
' handlers cut the box text at the first disallowed character, cap its length, then store the
' result. Assigning Text raises TextChanged again, so each of those handlers runs a second time on
' the already-trimmed text. The download button takes one of two paths, chosen by which connection
' flag is set.
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "COM_PORT"

#End Region
#Region "Config_Iinstrument Cfg"

#End Region

    ''' <summary>
    ''' Checkbox N of a group maps to group index N - 1, so gr8 writes group(7).
    ''' </summary>
    Private Sub CheckBox_vxod_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_gr8.CheckedChanged
        vxod_cfg(sensor - 1).group(7) = CheckBox_vxod_gr8.Checked
    End Sub

    ''' <summary>
    ''' Each flag handler copies the checkbox state straight into the selected input's record;
    ''' nothing else is updated.
    ''' </summary>
    Private Sub CheckBox_vxod_proxodnoi_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_proxodnoi.CheckedChanged
        vxod_cfg(sensor - 1).proxodnoi = CheckBox_vxod_proxodnoi.Checked
    End Sub

    Private Sub CheckBox_vxod_silent_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_silent.CheckedChanged
        vxod_cfg(sensor - 1).silent = CheckBox_vxod_silent.Checked
    End Sub

    Private Sub CheckBox_vxod_24h_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_vxod_24h.CheckedChanged
        vxod_cfg(sensor - 1)._24h = CheckBox_vxod_24h.Checked
    End Sub

    ''' <summary>
    ''' SelectedIndex is stored as is, so the delay is the list position, and -1 when nothing is
    ''' selected.
    ''' </summary>
    Private Sub ComboBox_vxod_delay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_delay.SelectedIndexChanged
        vxod_cfg(sensor - 1).delay = ComboBox_vxod_delay.SelectedIndex
    End Sub

#Region "BUTTONS"
    ''' <summary>
    ''' Starts a configuration download through the local port when COMconnected is set; otherwise,
    ''' if connected is set, through the server messages. With neither flag set, nothing happens.
    ''' </summary>
    Private Sub Button_download_Click(sender As Object, e As EventArgs) Handles Button_download.Click
        Try
            Dim daytime As Date = Date.Now
            If COMconnected Then
                ' The shown config is refreshed before the file name is built and Config is sent.
                refresh_config()
                ' The Date is turned into text in its current-culture form; replacing colons,
                ' spaces, dots and both slashes with "-" leaves only characters a file name
                ' accepts.
                Dim File_date As String = Replace(daytime, ":", "-")
                File_date = Replace(File_date, " ", "-")
                File_date = Replace(File_date, ".", "-")
                File_date = Replace(File_date, "\", "-")
                File_date = Replace(File_date, "/", "-")
                ' Example: HW "1.2", IMEI "123", SW "3.4" give
                ' "<path>\config\1_2_123_3_4_d_<date>.p_c".
                File_Name_load = Label_path.Text & "\config\" & Replace(HW, ".", "_") & "_" & Replace(IMEI, ".", "_") & "_" & Replace(SW, ".", "_") & "_d_" & File_date & ".p_c"

                ' The button stays disabled until code elsewhere or the Catch below enables it
                ' again, so a second click cannot start a second download.
                Button_download.Enabled = False

                Button_start.Enabled = True
                Button_start_.Enabled = True
                Button_stop.Enabled = False
                Button_stop_.Enabled = False
                Button_start_state.Enabled = True
                Button_stop_state.Enabled = False
                ' Mode is set before the command and data go out, so whatever handles the reply
                ' sees Mode 3.
                Mode = 3
                ' The "C" command is sent before the Config buffer itself.
                port.SendCommand("C")
                port.SendData(Config)
            Else
                If connected Then
                    Button_download.Enabled = False
                    ' downloadClicked and downloadDone are set before any message leaves, so a
                    ' reply arriving early finds them already in place.
                    downloadClicked = True
                    downloadDone = False
                    ' The server file name is the IMEI text plus "d", and the DOWNLOAD command
                    ' below names the same string.
                    TextBox_server_file_name.Text = TextBox_imei.Text & "d"
                    Button_server_upload_file_Click(sender, e)
                    ' The message is wrapped in braces and carries the IMEI, the code text and the
                    ' DOWNLOAD keyword, ending with CR LF.
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "DOWNLOAD" & TextBox_imei.Text & "d;/OKO-CONFIGURATOR}" & vbCrLf)
                End If
            End If
        Catch ex As Exception
            ' Any failure re-enables the button so the user can retry.
            Button_download.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the XOR of bytes 0 to &amp;H1FFF equals the byte at &amp;H2000. Example:
    ''' three nonzero bytes 1, 2, 3 and all others zero give 1 Xor 2 Xor 3 = 0, so the byte at
    ''' &amp;H2000 must be 0.
    ''' </summary>
    Public Function Check_config() As Boolean
        Try
            Dim crc As Byte = 0
            ' The sum covers 8192 bytes, so Config needs at least &H2001 elements; a shorter array
            ' throws, and the Catch shows the message and returns False.
            For i = 0 To &H1FFF
                crc = crc Xor Config(i)
            Next
            If crc = Config(&H2000) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    'Owner's number of phone

    Private Sub TextBox_phone_TextChanged(sender As Object, e As EventArgs) Handles TextBox_phone.TextChanged
        ' Keeps only digits, with one "+" allowed as the first character, and at most 16
        ' characters; the first other character cuts the text there. Example: "+7a12" becomes
        ' "+7".
        Try
            Dim phone8 As String = TextBox_phone.Text
            If phone8 <> "" Then
                For i = 1 To Len(phone8)
                    If Mid(phone8, i, 1) <> "0" And Mid(phone8, i, 1) <> "1" And Mid(phone8, i, 1) <> "2" And
                        Mid(phone8, i, 1) <> "3" And Mid(phone8, i, 1) <> "4" And Mid(phone8, i, 1) <> "5" And
                        Mid(phone8, i, 1) <> "6" And Mid(phone8, i, 1) <> "7" And Mid(phone8, i, 1) <> "8" And
                        Mid(phone8, i, 1) <> "9" Then
                        ' A "+" is allowed only at position 1; anywhere else it truncates like any
                        ' other non-digit.
                        If Mid(phone8, i, 1) = "+" And i = 1 Then

                        Else
                            ' Cutting to i - 1 characters drops the bad character and everything
                            ' after it, and re-raises this handler on the shorter text.
                            TextBox_phone.Text = Mid(TextBox_phone.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_phone.Text) > 16 Then
                    TextBox_phone.Text = Mid(TextBox_phone.Text, 1, 16)
                End If
            Else
            End If
            ' The stored phone is the box text after trimming, and may be empty.
            owner_cfg(sensor - 1).phone = TextBox_phone.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Owner group checkboxes map gr1..gr8 to group(0)..group(7) of the selected owner.
    ''' </summary>
    Private Sub CheckBox_owner_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr1.CheckedChanged
        owner_cfg(sensor - 1).group(0) = CheckBox_owner_gr1.Checked
    End Sub

    Private Sub CheckBox_owner_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr2.CheckedChanged
        owner_cfg(sensor - 1).group(1) = CheckBox_owner_gr2.Checked
    End Sub

    Private Sub CheckBox_owner_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr3.CheckedChanged
        owner_cfg(sensor - 1).group(2) = CheckBox_owner_gr3.Checked
    End Sub

    Private Sub CheckBox_owner_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr4.CheckedChanged
        owner_cfg(sensor - 1).group(3) = CheckBox_owner_gr4.Checked
    End Sub

    Private Sub CheckBox_owner_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr5.CheckedChanged
        owner_cfg(sensor - 1).group(4) = CheckBox_owner_gr5.Checked
    End Sub

    Private Sub CheckBox_owner_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr6.CheckedChanged
        owner_cfg(sensor - 1).group(5) = CheckBox_owner_gr6.Checked
    End Sub

    Private Sub CheckBox_owner_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr7.CheckedChanged
        owner_cfg(sensor - 1).group(6) = CheckBox_owner_gr7.Checked
    End Sub

    Private Sub CheckBox_owner_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_gr8.CheckedChanged
        owner_cfg(sensor - 1).group(7) = CheckBox_owner_gr8.Checked
    End Sub


#Region "SENSOR_INPUT"

#Region "TINY_INPUT"

    ''' <summary>
    ''' Accepts only characters whose codes fall in the three ranges tested below, and at most 14
    ''' characters. The result is stored as the input's vxod_low text.
    ''' </summary>
    Private Sub TextBox_vxod_low_TextChanged(sender As Object, e As EventArgs) Handles TextBox_vxod_low.TextChanged
        Try
            Dim tiny_name0 As String = TextBox_vxod_low.Text
            If tiny_name0 <> "" Then
                For i = 1 To Len(tiny_name0)
                    If Len(tiny_name0) <> 0 Then
                        Dim Asc_int As Integer = Asc(Mid(tiny_name0, i, 1))
                        ' A character passes when its code lies in &H20..OWNER8_PHONE_W8,
                        ' PIN_CODE_W1..&H60 or &H61..&H7E; And binds tighter than Or, so each pair
                        ' is tested as a range.
                        If Not (Asc_int >= &H20 And Asc_int <= OWNER8_PHONE_W8 Or Asc_int >= PIN_CODE_W1 And Asc_int <= &H60 Or
                            Asc_int >= &H61 And Asc_int <= &H7E) Then
                            TextBox_vxod_low.Text = Mid(TextBox_vxod_low.Text, 1, i - 1)
                        End If
                    End If
                Next i
                ' The length cap runs after filtering, so it applies to the trimmed text.
                If Len(TextBox_vxod_low.Text) > 14 Then
                    TextBox_vxod_low.Text = Mid(TextBox_vxod_low.Text, 1, 14)
                Else
                End If
            Else
            End If
            vxod_cfg(sensor - 1).vxod_low = TextBox_vxod_low.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


#End Region

#End Region

#Region "RADIO_DEVICE_INPUT"

#Region "DEVICE_CODE_INPUT"

    ''' <summary>
    ''' Allows only the characters 0-9 and uppercase A-F, and at most 8 of them. A lowercase letter
    ''' counts as invalid, so "1a2B" becomes "1".
    ''' </summary>
    Private Sub TextBox_radio_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_code.TextChanged
        Try
            Dim txt_dev As String = TextBox_radio_code.Text
            If txt_dev <> "" Then
                For i = 1 To Len(txt_dev)
                    If Mid(txt_dev, i, 1) <> "0" And Mid(txt_dev, i, 1) <> "1" And Mid(txt_dev, i, 1) <> "2" And
                        Mid(txt_dev, i, 1) <> "3" And Mid(txt_dev, i, 1) <> "4" And Mid(txt_dev, i, 1) <> "5" And
                        Mid(txt_dev, i, 1) <> "6" And Mid(txt_dev, i, 1) <> "7" And Mid(txt_dev, i, 1) <> "8" And
                        Mid(txt_dev, i, 1) <> "9" And Mid(txt_dev, i, 1) <> "A" And Mid(txt_dev, i, 1) <> "B" And
                        Mid(txt_dev, i, 1) <> "C" And Mid(txt_dev, i, 1) <> "D" And Mid(txt_dev, i, 1) <> "E" And
                        Mid(txt_dev, i, 1) <> "F" Then
                        TextBox_radio_code.Text = Mid(TextBox_radio_code.Text, 1, i - 1)
                    End If
                Next i
                ' Eight characters is the upper limit; a shorter code is stored as typed.
                If Len(TextBox_radio_code.Text) > 8 Then
                    TextBox_radio_code.Text = Mid(TextBox_radio_code.Text, 1, 8)
                Else
                End If
            Else
            End If
            radio_cfg(sensor - 1).code = TextBox_radio_code.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "DEVICE_NAME_INPUT"

    ''' <summary>
    ''' Uses the same printable-character ranges as the input name, but the cap here is 23
    ''' characters.
    ''' </summary>
    Private Sub TextBox_radio_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_name.TextChanged
        Try
            Dim name0 As String = TextBox_radio_name.Text
            If name0 <> "" Then
                For i = 1 To Len(name0)
                    If Len(name0) <> 0 Then
                        Dim Asc_int As Integer = Asc(Mid(name0, i, 1))
                        If Not (Asc_int >= &H20 And Asc_int <= OWNER8_PHONE_W8 Or Asc_int >= PIN_CODE_W1 And Asc_int <= &H60 Or
                            Asc_int >= &H61 And Asc_int <= &H7E) Then
                            TextBox_radio_name.Text = Mid(TextBox_radio_name.Text, 1, i - 1)
                        End If
                    End If
                Next i
                If Len(TextBox_radio_name.Text) > 23 Then
                    TextBox_radio_name.Text = Mid(TextBox_radio_name.Text, 1, 23)
                Else
                End If
            Else
            End If
            radio_cfg(sensor - 1).name = TextBox_radio_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "RADIO_DEVICE_MESSAGE_TTH"

    ''' <summary>
    ''' Radio group checkboxes map gr1..gr8 to group(0)..group(7) of the selected radio device.
    ''' </summary>
    Private Sub CheckBox_radio_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr1.CheckedChanged
        radio_cfg(sensor - 1).group(0) = CheckBox_radio_gr1.Checked
    End Sub

    Private Sub CheckBox_radio_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr2.CheckedChanged
        radio_cfg(sensor - 1).group(1) = CheckBox_radio_gr2.Checked
    End Sub

    Private Sub CheckBox_radio_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr3.CheckedChanged
        radio_cfg(sensor - 1).group(2) = CheckBox_radio_gr3.Checked
    End Sub

    Private Sub CheckBox_radio_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr4.CheckedChanged
        radio_cfg(sensor - 1).group(3) = CheckBox_radio_gr4.Checked
    End Sub

    Private Sub CheckBox_radio_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr5.CheckedChanged
        radio_cfg(sensor - 1).group(4) = CheckBox_radio_gr5.Checked
    End Sub

    Private Sub CheckBox_radio_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr6.CheckedChanged
        radio_cfg(sensor - 1).group(5) = CheckBox_radio_gr6.Checked
    End Sub

    Private Sub CheckBox_radio_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr7.CheckedChanged
        radio_cfg(sensor - 1).group(6) = CheckBox_radio_gr7.Checked
    End Sub

    Private Sub CheckBox_radio_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_gr8.CheckedChanged
        radio_cfg(sensor - 1).group(7) = CheckBox_radio_gr8.Checked
    End Sub

    ''' <summary>
    ''' The radio flags and delay mirror the input handlers above but write to radio_cfg.
    ''' </summary>
    Private Sub CheckBox_radio_proxodnoi_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_proxodnoi.CheckedChanged
        radio_cfg(sensor - 1).proxodnoi = CheckBox_radio_proxodnoi.Checked
    End Sub

    Private Sub CheckBox_radio_silent_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_silent.CheckedChanged
        radio_cfg(sensor - 1).silent = CheckBox_radio_silent.Checked
    End Sub

    Private Sub ComboBox_radio_delay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_radio_delay.SelectedIndexChanged
        radio_cfg(sensor - 1).delay = ComboBox_radio_delay.SelectedIndex
    End Sub

    Private Sub CheckBox_radio_24h_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_radio_24h.CheckedChanged
        radio_cfg(sensor - 1)._24h = CheckBox_radio_24h.Checked
    End Sub

#End Region

#Region "RADIO_DEVICE_MESSAGE_T"

    ''' <summary>
    ''' Keeps a signed whole number in the range -127..127. A bad first character or an out-of-range
    ''' value resets the box to 5, and an empty or sign-only box stores 5.
    ''' </summary>
    Private Sub TextBox_radio_Tmin_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tmin.TextChanged
        'Tmin radio device
        Try
            Dim textt As String = TextBox_radio_Tmin.Text
            If textt <> "" Then
                For i = 1 To Len(textt)
                    If Mid(textt, i, 1) <> "0" And Mid(textt, i, 1) <> "1" And Mid(textt, i, 1) <> "2" And
                        Mid(textt, i, 1) <> "3" And Mid(textt, i, 1) <> "4" And Mid(textt, i, 1) <> "5" And
                        Mid(textt, i, 1) <> "6" And Mid(textt, i, 1) <> "7" And Mid(textt, i, 1) <> "8" And
                        Mid(textt, i, 1) <> "9" Then
                        ' A leading "-" or "+" is kept so a sign can be typed before the digits.
                        If (Mid(textt, i, 1) = "-" Or Mid(textt, i, 1) = "+") And i = 1 Then

                        Else
                            ' At the first invalid character the text is cut there and the loop
                            ' stops; the local textt then holds the cut text for the range test.
                            textt = Mid(textt, 1, i - 1)
                            ' When the very first character is invalid nothing would remain, so
                            ' the default 5 is used instead. Example: "x" becomes "5".
                            If i = 1 Then
                                textt = 5
                            End If
                            TextBox_radio_Tmin.Text = textt
                            Exit For
                        End If
                    End If
                Next i
                ' A lone sign or empty text is left in the box so typing can continue, and the
                ' range test is skipped because CInt would fail on it.
                If textt = "-" Or textt = "+" Or textt = "" Then

                Else
                    ' OrElse tests the length first, so CInt never sees more than four characters.
                    ' Example: "200" passes the length test, then 200 > 127 resets the box to 5;
                    ' "-127" stays.
                    If Len(textt) > 4 OrElse CInt(textt) > 127 OrElse CInt(textt) < -127 Then
                        TextBox_radio_Tmin.Text = 5
                    End If
                End If
            Else
            End If
            ' Tmin takes the default 5 while the box holds no number yet; otherwise the box text
            ' is converted on assignment.
            If TextBox_radio_Tmin.Text = "" Or TextBox_radio_Tmin.Text = "+" Or TextBox_radio_Tmin.Text = "-" Then
                radio_cfg(sensor - 1).Tmin = 5
            Else
                radio_cfg(sensor - 1).Tmin = TextBox_radio_Tmin.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the Tmin handler, but every reset and the empty-box default use T_MAX instead of
    ''' 5.
    ''' </summary>
    Private Sub TextBox_radio_Tmax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tmax.TextChanged
        'Tmax radio device
        Try
            Dim textt As String = TextBox_radio_Tmax.Text
            If textt <> "" Then
                For i = 1 To Len(textt)
                    If Mid(textt, i, 1) <> "0" And Mid(textt, i, 1) <> "1" And Mid(textt, i, 1) <> "2" And
                        Mid(textt, i, 1) <> "3" And Mid(textt, i, 1) <> "4" And Mid(textt, i, 1) <> "5" And
                        Mid(textt, i, 1) <> "6" And Mid(textt, i, 1) <> "7" And Mid(textt, i, 1) <> "8" And
                        Mid(textt, i, 1) <> "9" Then
                        If (Mid(textt, i, 1) = "-" Or Mid(textt, i, 1) = "+") And i = 1 Then

                        Else
                            textt = Mid(textt, 1, i - 1)
                            If i = 1 Then
                                textt = T_MAX
                            End If
                            TextBox_radio_Tmax.Text = textt
                            Exit For
                        End If
                    End If
                Next i
                If textt = "-" Or textt = "+" Or textt = "" Then

                Else
                    ' Example: "-130" is four characters long, so it passes the length test, but
                    ' -130 < -127 resets the box to T_MAX.
                    If Len(textt) > 4 OrElse CInt(textt) > 127 OrElse CInt(textt) < -127 Then
                        TextBox_radio_Tmax.Text = T_MAX
                    End If
                End If
            Else
            End If
            ' An empty or sign-only box stores T_MAX, so the record always holds a number.
            If TextBox_radio_Tmax.Text = "" Or TextBox_radio_Tmax.Text = "+" Or TextBox_radio_Tmax.Text = "-" Then
                radio_cfg(sensor - 1).Tmax = T_MAX
            Else
                radio_cfg(sensor - 1).Tmax = TextBox_radio_Tmax.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#End Region

#End Region

End Class
