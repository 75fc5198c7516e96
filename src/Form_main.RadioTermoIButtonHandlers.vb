' Validates and stores, keystroke by keystroke, the per-sensor settings edited on the main form:
' signed temperature thresholds, uppercase hexadecimal device codes, a name and eight group flags,
' held in three record arrays (radio_cfg, termo_cfg, IButton_cfg). Every handler writes into the
' entry at index sensor - 1, so sensor is a 1-based selector that must already point at the record
' being shown before any control changes. The text handlers clean the box by assigning its Text,
' which raises TextChanged again, so each handler re-runs on its own cleaned text before the outer
' call reaches its store step. Errors in the text handlers are shown in a message box instead of
' propagating, and a link label handler opens a fixed web address.
Option Explicit On
Imports System.IO.Ports
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the radio Tn box holding an optionally signed integer and copies it into radio_cfg.
    ''' Scanning stops at the first character that is neither a digit nor a leading sign, and the
    ''' text is cut just before it, so "12a3" becomes "12" and "5-" becomes "5".
    ''' </summary>
    Private Sub TextBox_radio_Tn_TextChanged(sender As Object, e As EventArgs) Handles TextBox_radio_Tn.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_radio_Tn.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" Then
                        ' A + or - is tolerated only in the first position, so a second sign, as
                        ' in "--5", cuts the text back to "-".
                        If (Mid(buf_Temp_0, j, 1) = "-" Or Mid(buf_Temp_0, j, 1) = "+") And j = 1 Then
                        Else
                            buf_Temp_0 = Mid(buf_Temp_0, 1, j - 1)
                            If j = 1 Then
                                ' When the very first character is invalid the kept prefix is
                                ' empty, so the fallback DS1820_8_MIN_MAX_W is written instead,
                                ' and a box starting with a letter never ends up blank.
                                buf_Temp_0 = CStr(DS1820_8_MIN_MAX_W)
                            End If
                            ' Assigning Text raises TextChanged again, so the nested call
                            ' validates and stores the shortened text. Exit For keeps this call
                            ' from scanning indices past the new end.
                            Me.TextBox_radio_Tn.Text = buf_Temp_0
                            Exit For
                        End If
                    End If
                Next


                ' A lone sign or an empty prefix is left in the box as typed and stored as the
                ' fallback below. Otherwise the value must lie in -127..127 and be at most four
                ' characters long, so "-127" passes but "00127" is reset to 99. The length is
                ' checked first and OrElse skips both CInt calls for a longer text, so a digit run
                ' too long for Integer is reset to 99 as well.
                If (buf_Temp_0 = "-" Or buf_Temp_0 = "+" Or buf_Temp_0 = "") Then

                ElseIf Len(buf_Temp_0) > 4 OrElse CInt(buf_Temp_0) > 127 OrElse CInt(buf_Temp_0) < -127 Then
                    Me.TextBox_radio_Tn.Text = CStr(DS1820_8_MIN_MAX_W)
                End If
            Else

            End If

            ' The box is read again rather than buf_Temp_0, because the range check may have
            ' replaced the text. A blank box or a lone sign stores the fallback; otherwise CInt
            ' accepts the leading sign, so "+12" stores 12.
            If Me.TextBox_radio_Tn.Text = "" Or Me.TextBox_radio_Tn.Text = "+" Or Me.TextBox_radio_Tn.Text = "-" Then
                radio_cfg(sensor - 1).Tn = DS1820_8_MIN_MAX_W
            Else
                radio_cfg(sensor - 1).Tn = CInt(Me.TextBox_radio_Tn.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the thermometer code to the characters 0-9 and A-F, at most 16 of them, and copies
    ''' the result into termo_cfg. Lowercase letters count as invalid, so "1a" is cut to "1" and
    ''' "ab" to an empty box.
    ''' </summary>
    Private Sub TextBox_termo_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_code.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_termo_code.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" And Mid(buf_Temp_0, j, 1) <> "A" And Mid(buf_Temp_0, j, 1) <> "B" And Mid(buf_Temp_0, j, 1) <> "C" And Mid(buf_Temp_0, j, 1) <> "D" And Mid(buf_Temp_0, j, 1) <> "E" And Mid(buf_Temp_0, j, 1) <> "F" Then
                        ' The loop does not exit here. After the first cut the box is shorter than
                        ' j - 1, so Mid returns it unchanged for any later invalid character and
                        ' the text ends just before the first one. For "12G4Z" the box becomes
                        ' "12".
                        Me.TextBox_termo_code.Text = Mid(Me.TextBox_termo_code.Text, 1, j - 1)
                    End If
                Next

                ' Length is capped after filtering, so a pasted 18-digit code keeps its first 16
                ' digits.
                If Len(Me.TextBox_termo_code.Text) > 16 Then
                    Me.TextBox_termo_code.Text = Mid(Me.TextBox_termo_code.Text, 1, 16)
                End If

            Else

            End If

            ' This also runs for an empty box, so clearing the field stores an empty code.
            termo_cfg(sensor - 1).code = Me.TextBox_termo_code.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cuts the thermometer name at the first character whose Asc code falls outside all three
    ''' ranges: 32 to OWNER8_PHONE_W8, PIN_CODE_W1 to 96, and 97 to 126. It then caps the name at 23
    ''' characters and stores it in termo_cfg.
    ''' </summary>
    Private Sub TextBox_termo_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_name.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer
            Dim ASC_ As Integer

            buf_Temp_0 = Me.TextBox_termo_name.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Len(buf_Temp_0) <> 0 Then


                        ASC_ = Asc(Mid(buf_Temp_0, j, 1))
                        If (ASC_ >= 32 And ASC_ <= OWNER8_PHONE_W8) Or (ASC_ >= PIN_CODE_W1 And ASC_ <= 96) Or (ASC_ >= 97 And ASC_ <= 126) Then
                        Else
                            ' As with the code box, later cuts leave the already shorter text
                            ' unchanged, so the name ends just before the first rejected
                            ' character. Rejecting the first character empties the box.
                            Me.TextBox_termo_name.Text = Mid(Me.TextBox_termo_name.Text, 1, j - 1)
                        End If
                    End If
                Next

                ' The 23-character cap applies only after filtering, and an empty box skips both
                ' steps and stores an empty name.
                If Len(Me.TextBox_termo_name.Text) > 23 Then
                    Me.TextBox_termo_name.Text = Mid(Me.TextBox_termo_name.Text, 1, 23)
                Else
                End If
            End If

            termo_cfg(sensor - 1).name = Me.TextBox_termo_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the eight group check boxes maps to one slot of the current entry's group array, gr1
    ''' to index 0 through gr8 to index 7. The write happens on any change of Checked, including one
    ''' made by code, so sensor must already select the entry being shown. These handlers have no
    ''' Try, so a bad index is not caught here.
    ''' </summary>
    Private Sub CheckBox_termo_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr1.CheckedChanged
        termo_cfg(sensor - 1).group(0) = Me.CheckBox_termo_gr1.Checked
    End Sub

    Private Sub CheckBox_termo_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr2.CheckedChanged
        termo_cfg(sensor - 1).group(1) = Me.CheckBox_termo_gr2.Checked
    End Sub

    Private Sub CheckBox_termo_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr3.CheckedChanged
        termo_cfg(sensor - 1).group(2) = Me.CheckBox_termo_gr3.Checked
    End Sub

    Private Sub CheckBox_termo_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr4.CheckedChanged
        termo_cfg(sensor - 1).group(3) = Me.CheckBox_termo_gr4.Checked
    End Sub

    Private Sub CheckBox_termo_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr5.CheckedChanged
        termo_cfg(sensor - 1).group(4) = Me.CheckBox_termo_gr5.Checked
    End Sub

    Private Sub CheckBox_termo_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr6.CheckedChanged
        termo_cfg(sensor - 1).group(5) = Me.CheckBox_termo_gr6.Checked
    End Sub

    Private Sub CheckBox_termo_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr7.CheckedChanged
        termo_cfg(sensor - 1).group(6) = Me.CheckBox_termo_gr7.Checked
    End Sub

    Private Sub CheckBox_termo_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_termo_gr8.CheckedChanged
        termo_cfg(sensor - 1).group(7) = Me.CheckBox_termo_gr8.Checked
    End Sub

    ''' <summary>
    ''' Applies the same integer filter as the radio Tn box, with the literal 5 as the fallback in
    ''' every case, and stores the result as termo_cfg Tmin.
    ''' </summary>
    Private Sub TextBox_termo_Tmin_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tmin.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_termo_Tmin.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" Then
                        If (Mid(buf_Temp_0, j, 1) = "-" Or Mid(buf_Temp_0, j, 1) = "+") And j = 1 Then
                        Else
                            buf_Temp_0 = Mid(buf_Temp_0, 1, j - 1)
                            If j = 1 Then
                                buf_Temp_0 = CStr(5)
                            End If
                            Me.TextBox_termo_Tmin.Text = buf_Temp_0
                            Exit For
                        End If
                    End If
                Next


                ' For "200" the length check passes and CInt gives 200, which is above 127, so the
                ' box is reset to "5". A value of "-12" is kept and stored.
                If (buf_Temp_0 = "-" Or buf_Temp_0 = "+" Or buf_Temp_0 = "") Then

                ElseIf Len(buf_Temp_0) > 4 OrElse CInt(buf_Temp_0) > 127 OrElse CInt(buf_Temp_0) < -127 Then
                    Me.TextBox_termo_Tmin.Text = CStr(5)
                End If
            Else

            End If

            If Me.TextBox_termo_Tmin.Text = "" Or Me.TextBox_termo_Tmin.Text = "+" Or Me.TextBox_termo_Tmin.Text = "-" Then
                termo_cfg(sensor - 1).Tmin = 5
            Else
                termo_cfg(sensor - 1).Tmin = CInt(Me.TextBox_termo_Tmin.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same filter to the upper threshold, with T_MAX as every fallback, so a value
    ''' such as "130" or an entry starting with a letter becomes T_MAX.
    ''' </summary>
    Private Sub TextBox_termo_Tmax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tmax.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_termo_Tmax.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" Then
                        If (Mid(buf_Temp_0, j, 1) = "-" Or Mid(buf_Temp_0, j, 1) = "+") And j = 1 Then
                        Else
                            buf_Temp_0 = Mid(buf_Temp_0, 1, j - 1)
                            If j = 1 Then
                                buf_Temp_0 = CStr(T_MAX)

                            End If
                            Me.TextBox_termo_Tmax.Text = buf_Temp_0
                            Exit For
                        End If
                    End If
                Next

                If (buf_Temp_0 = "-" Or buf_Temp_0 = "+" Or buf_Temp_0 = "") Then

                ElseIf Len(buf_Temp_0) > 4 OrElse CInt(buf_Temp_0) > 127 OrElse CInt(buf_Temp_0) < -127 Then
                    Me.TextBox_termo_Tmax.Text = CStr(T_MAX)

                End If
            Else

            End If

            ' The stored value follows the box after any reset, so a typed value outside -127..127
            ' never reaches termo_cfg Tmax.
            If Me.TextBox_termo_Tmax.Text = "" Or Me.TextBox_termo_Tmax.Text = "+" Or Me.TextBox_termo_Tmax.Text = "-" Then
                termo_cfg(sensor - 1).Tmax = T_MAX
            Else
                termo_cfg(sensor - 1).Tmax = CInt(Me.TextBox_termo_Tmax.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the radio Tn handler, with DS1820_8_MIN_MAX_W as the fallback, but stores into
    ''' termo_cfg instead of radio_cfg.
    ''' </summary>
    Private Sub TextBox_termo_Tn_TextChanged(sender As Object, e As EventArgs) Handles TextBox_termo_Tn.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_termo_Tn.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" Then
                        If (Mid(buf_Temp_0, j, 1) = "-" Or Mid(buf_Temp_0, j, 1) = "+") And j = 1 Then
                        Else
                            buf_Temp_0 = Mid(buf_Temp_0, 1, j - 1)
                            If j = 1 Then
                                buf_Temp_0 = CStr(DS1820_8_MIN_MAX_W)
                            End If
                            Me.TextBox_termo_Tn.Text = buf_Temp_0
                            Exit For
                        End If
                    End If
                Next


                ' A lone sign stays in the box so the user can keep typing, while the store step
                ' below records the fallback for it.
                If (buf_Temp_0 = "-" Or buf_Temp_0 = "+" Or buf_Temp_0 = "") Then

                ElseIf Len(buf_Temp_0) > 4 OrElse CInt(buf_Temp_0) > 127 OrElse CInt(buf_Temp_0) < -127 Then
                    Me.TextBox_termo_Tn.Text = CStr(DS1820_8_MIN_MAX_W)
                End If
            Else

            End If

            If Me.TextBox_termo_Tn.Text = "" Or Me.TextBox_termo_Tn.Text = "+" Or Me.TextBox_termo_Tn.Text = "-" Then
                termo_cfg(sensor - 1).Tn = DS1820_8_MIN_MAX_W
            Else
                termo_cfg(sensor - 1).Tn = CInt(Me.TextBox_termo_Tn.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub




    ''' <summary>
    ''' Uses the same uppercase-hex filter as the thermometer code, but takes its length limit from
    ''' IButton_max instead of 16, and stores the result in IButton_cfg.
    ''' </summary>
    Private Sub TextBox_IButton_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_IButton_code.TextChanged
        Try
            Dim buf_Temp_0 As String
            Dim j As Integer

            buf_Temp_0 = Me.TextBox_IButton_code.Text

            If buf_Temp_0 <> "" Then

                For j = 1 To Len(buf_Temp_0)
                    If Mid(buf_Temp_0, j, 1) <> "0" And Mid(buf_Temp_0, j, 1) <> "1" And Mid(buf_Temp_0, j, 1) <> "2" And Mid(buf_Temp_0, j, 1) <> "3" And Mid(buf_Temp_0, j, 1) <> "4" And Mid(buf_Temp_0, j, 1) <> "5" And Mid(buf_Temp_0, j, 1) <> "6" And Mid(buf_Temp_0, j, 1) <> "7" And Mid(buf_Temp_0, j, 1) <> "8" And Mid(buf_Temp_0, j, 1) <> "9" And Mid(buf_Temp_0, j, 1) <> "A" And Mid(buf_Temp_0, j, 1) <> "B" And Mid(buf_Temp_0, j, 1) <> "C" And Mid(buf_Temp_0, j, 1) <> "D" And Mid(buf_Temp_0, j, 1) <> "E" And Mid(buf_Temp_0, j, 1) <> "F" Then
                        Me.TextBox_IButton_code.Text = Mid(Me.TextBox_IButton_code.Text, 1, j - 1)
                    End If
                Next

                ' Mid keeps the leading characters, so a code one digit longer than IButton_max
                ' loses only its last digit.
                If Len(Me.TextBox_IButton_code.Text) > IButton_max Then
                    Me.TextBox_IButton_code.Text = Mid(Me.TextBox_IButton_code.Text, 1, IButton_max)
                End If

            Else

            End If

            IButton_cfg(sensor - 1).code = Me.TextBox_IButton_code.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The iButton group flags follow the same mapping as the thermometer ones, gr1 to index 0
    ''' through gr8 to index 7, and likewise rely on sensor selecting the shown entry.
    ''' </summary>
    Private Sub CheckBox_IButton_gr1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr1.CheckedChanged
        IButton_cfg(sensor - 1).group(0) = Me.CheckBox_IButton_gr1.Checked
    End Sub

    Private Sub CheckBox_IButton_gr2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr2.CheckedChanged
        IButton_cfg(sensor - 1).group(1) = Me.CheckBox_IButton_gr2.Checked
    End Sub

    Private Sub CheckBox_IButton_gr3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr3.CheckedChanged
        IButton_cfg(sensor - 1).group(2) = Me.CheckBox_IButton_gr3.Checked
    End Sub

    Private Sub CheckBox_IButton_gr4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr4.CheckedChanged
        IButton_cfg(sensor - 1).group(3) = Me.CheckBox_IButton_gr4.Checked
    End Sub

    Private Sub CheckBox_IButton_gr5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr5.CheckedChanged
        IButton_cfg(sensor - 1).group(4) = Me.CheckBox_IButton_gr5.Checked
    End Sub

    Private Sub CheckBox_IButton_gr6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr6.CheckedChanged
        IButton_cfg(sensor - 1).group(5) = Me.CheckBox_IButton_gr6.Checked
    End Sub

    Private Sub CheckBox_IButton_gr7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr7.CheckedChanged
        IButton_cfg(sensor - 1).group(6) = Me.CheckBox_IButton_gr7.Checked
    End Sub

    Private Sub CheckBox_IButton_gr8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_IButton_gr8.CheckedChanged
        IButton_cfg(sensor - 1).group(7) = Me.CheckBox_IButton_gr8.Checked
    End Sub
    ''' <summary>
    ''' Sets the first link's data to the server address and marks it visited, then passes the
    ''' clicked link's data to Process.Start to open it. The data is assigned before e.Link is read,
    ''' so this works when the clicked link is Links(0).
    ''' </summary>
    Private Sub LinkLabel_server_oko_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_server_oko.LinkClicked
        Me.LinkLabel_server_oko.Links(0).LinkData = "http://www.meter-server.example"
        Me.LinkLabel_server_oko.Links(0).Visited = True
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub
End Class
