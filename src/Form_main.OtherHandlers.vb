' Event handlers for the main form. Clicking a state label sends a command frame through
' connClient, but only while client_start is True; the command depends on whether the label text
' contains "ВКЛ" or "выкл". The numeric text boxes are cleaned as the user types: text is cut at
' the first non-digit and replaced with a default when it is empty or out of range. Selection
' handlers write into the expert_cfg and IButton_cfg arrays at positions given by the shared
' sensor and block values.
Imports System.ComponentModel

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Const OWNER8_PHONE_W7 As Integer = 63
    Private Const IN_7_8_GROUP_W As Integer = 255

    'Является обязательной для конструктора форм Windows Forms

    Private Sub Label_input_8_state_Click(sender As Object, e As EventArgs) Handles Label_input_8_state.Click
        Try
            ' When no client connection is active the click does nothing and shows no message.
            If client_start = False Then
                Return
            End If
            Dim test As String = "ВКЛ"
            Dim pos As Integer
            ' InStr returns a 1-based position, or 0 when the text is absent. "ВКЛ" is tested
            ' first, so a text containing both words takes this branch.
            pos = InStr(Label_input_8_state.Text, test)
            If pos > 0 Then
                ' The frame carries the IMEI and access code exactly as typed, followed by a line
                ' break. Any error while sending is shown in a message box.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#80;/OKO-CONFIGURATOR}" & vbNewLine)
                Return
            End If
            test = "выкл"
            pos = InStr(Label_input_8_state.Text, test)
            ' A label text containing neither word sends nothing.
            If pos > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*9#89;/OKO-CONFIGURATOR}" & vbNewLine)
                Return
            End If
        Catch ex As Exception
            ' Exceptions are shown and swallowed, so the click never propagates an error.
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub ComboBox_socket_timetable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_socket_timetable.SelectedIndexChanged
        ' The index assumes 1-based sensor and block with eight sensors per block, for example
        ' sensor 3 in block 2 gives 2 + 1 * 8 = 10.
        expert_cfg(sensor - 1 + (block - 1) * 8).timetable = Me.ComboBox_socket_timetable.SelectedIndex

    End Sub

    Private Sub CheckBox_ibutton_multimode_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_ibutton_multimode.CheckedChanged
        ' Unlike expert_cfg, this array is indexed by sensor alone, so sensor 1 maps to element 0
        ' whatever the block.
        IButton_cfg(sensor - 1).multimode = Me.CheckBox_ibutton_multimode.Checked

    End Sub

    Private Sub Label_ohrana_state_Click(sender As Object, e As EventArgs) Handles Label_ohrana_state.Click
        Try
            If client_start = False Then
                Return
            End If
            Dim test As String = "ВКЛ"
            Dim pos As Integer
            ' Same matching as the input 8 label: "ВКЛ" sends the 00 command and "выкл" sends the
            ' 01 command.
            pos = InStr(Label_ohrana_state.Text, test)
            If pos > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "00;/OKO-CONFIGURATOR}" & vbNewLine)
                Return
            End If
            test = "выкл"
            pos = InStr(Label_ohrana_state.Text, test)
            If pos > 0 Then
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "01;/OKO-CONFIGURATOR}" & vbNewLine)
                Return
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Label_vxod_timeout__Click(sender As Object, e As EventArgs) Handles Label_vxod_timeout_.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub TextBox_counters_timeout_len_TextChanged(sender As Object, e As EventArgs) Handles TextBox_counters_timeout_len.TextChanged
        Try
            Dim test As String
            Dim length, I As Integer
            test = Me.TextBox_counters_timeout_len.Text
            ' The loop stops at the first non-digit. For example "12a4" becomes "12", and "a5"
            ' becomes the default "120" because the bad character is at position 1.
            If test <> "" Then
                length = Len(test)
                For I = 1 To length
                    If Mid(test, I, 1) <> "0" And Mid(test, I, 1) <> "1" And Mid(test, I, 1) <> "2" And Mid(test, I, 1) <> "3" And Mid(test, I, 1) <> "4" And Mid(test, I, 1) <> "5" And Mid(test, I, 1) <> "6" And Mid(test, I, 1) <> "7" And Mid(test, I, 1) <> "8" And Mid(test, I, 1) <> "9" Then
                        test = Mid(test, 1, I - 1)
                        If I = 1 Then
                            test = "120"
                        End If
                        ' Assigning Text raises TextChanged again. The second pass sees only
                        ' digits or the default, so it ends without changing the text further,
                        ' unless the value is out of range.
                        Me.TextBox_counters_timeout_len.Text = test
                        Exit For
                    End If
                Next
                ' This case is reached only when the loop cut the text to empty, which it does not
                ' do, since a bad first character yields "120".
                If test = "" Then
                    Me.TextBox_counters_timeout_len.Text = "120"
                Else
                    ' Values above IN_7_8_GROUP_W (255) fall back to 120, and so does a digit
                    ' string with more than five significant digits, without being converted.
                    If Len(test.TrimStart("0"c)) > 5 OrElse CInt(test) > IN_7_8_GROUP_W Then
                        Me.TextBox_counters_timeout_len.Text = "120"
                    End If
                End If
            Else
                ' Inside this Else the text is always empty, so a cleared box immediately shows
                ' "120" again.
                If test = "" Then
                    Me.TextBox_counters_timeout_len.Text = "120"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_start__Click(sender As Object, e As EventArgs) Handles Button_start_.Click
        ' Both start buttons share one code path by forwarding to Button_start_Click with the same
        ' arguments.
        Button_start_Click(sender, e)
    End Sub

    Private Sub Button_stop__Click(sender As Object, e As EventArgs) Handles Button_stop_.Click
        Button_stop_Click(sender, e)
    End Sub

    Private Sub Label_gprs_period_Click(sender As Object, e As EventArgs) Handles Label_gprs_period.Click

    End Sub

    Private Sub TextBox_send_period_TextChanged(sender As Object, e As EventArgs) Handles TextBox_send_period.TextChanged
        Try
            Dim test As String
            Dim length, I As Integer
            test = Me.TextBox_send_period.Text
            If test <> "" Then
                length = Len(test)
                For I = 1 To length
                    If Mid(test, I, 1) <> "0" And Mid(test, I, 1) <> "1" And Mid(test, I, 1) <> "2" And Mid(test, I, 1) <> "3" And Mid(test, I, 1) <> "4" And Mid(test, I, 1) <> "5" And Mid(test, I, 1) <> "6" And Mid(test, I, 1) <> "7" And Mid(test, I, 1) <> "8" And Mid(test, I, 1) <> "9" Then
                        test = Mid(test, 1, I - 1)
                        If I = 1 Then
                            ' Here a bad first character gives "0", while an empty box gives "1".
                            ' "x" therefore becomes "0", and 0 passes the range check below.
                            test = "0"
                        End If
                        Me.TextBox_send_period.Text = test
                        Exit For
                    End If
                Next
                If test = "" Then
                    Me.TextBox_send_period.Text = "1"
                Else
                    ' The upper limit is OWNER8_PHONE_W7 (63), so "64" or "0100" resets to "1".
                    If Len(test.TrimStart("0"c)) > 5 OrElse CInt(test) > OWNER8_PHONE_W7 Then
                        Me.TextBox_send_period.Text = "1"
                    End If
                End If
            Else
                If test = "" Then
                    Me.TextBox_send_period.Text = "1"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_uart_baud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_uart_baud.SelectedIndexChanged

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub CheckBox_gprs_on_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_gprs_on.CheckedChanged

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles SaveFileDialog1.FileOk

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub TextBox_port_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox_port.TextChanged
        Try
            Dim test As String
            Dim length, I As Integer
            test = Me.TextBox_port.Text
            ' There is no Else branch, so clearing the port box leaves it empty instead of
            ' restoring 25001.
            If test <> "" Then
                length = Len(test)
                For I = 1 To length
                    If Mid(test, I, 1) <> "0" And Mid(test, I, 1) <> "1" And Mid(test, I, 1) <> "2" And Mid(test, I, 1) <> "3" And Mid(test, I, 1) <> "4" And Mid(test, I, 1) <> "5" And Mid(test, I, 1) <> "6" And Mid(test, I, 1) <> "7" And Mid(test, I, 1) <> "8" And Mid(test, I, 1) <> "9" Then
                        test = Mid(test, 1, I - 1)
                        If I = 1 Then
                            test = "25001"
                        End If
                        Me.TextBox_port.Text = test
                        Exit For
                    End If
                Next
                If test = "" Then
                    Me.TextBox_port.Text = "25001"
                Else
                    ' The length test runs first and short-circuits, so CInt never sees more than
                    ' five significant digits. "70000" passes the length test but exceeds 65535
                    ' and resets to 25001.
                    If Len(test.TrimStart("0"c)) > 5 OrElse CInt(test) > &HFFFF Then
                        Me.TextBox_port.Text = "25001"
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_counter_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_counter_type.SelectedIndexChanged
        Try
            'счетчики
            Label_uart_baud.Visible = True
            ComboBox_uart_baud.Visible = True
            Label_parity.Visible = True
            ComboBox_parity.Visible = True
            ' Each counter type selects preset list positions: type 0 gives parity 0 and baud 3,
            ' type 1 gives parity 1 and baud 5, and types 2 and 3 both give parity 0 and baud 7.
            If ComboBox_counter_type.SelectedIndex = 0 Then
                ComboBox_parity.SelectedIndex = 0
                ComboBox_uart_baud.SelectedIndex = 3
            End If
            If ComboBox_counter_type.SelectedIndex = 1 Then
                ComboBox_parity.SelectedIndex = 1
                ComboBox_uart_baud.SelectedIndex = 5
            End If
            If ComboBox_counter_type.SelectedIndex = 2 Then
                ComboBox_parity.SelectedIndex = 0
                ComboBox_uart_baud.SelectedIndex = 7
            End If
            If ComboBox_counter_type.SelectedIndex = 3 Then
                ComboBox_parity.SelectedIndex = 0
                ComboBox_uart_baud.SelectedIndex = 7
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_refresh_ports_Click(sender As Object, e As EventArgs) Handles Button_refresh_ports.Click
        ComboBox_port.Items.Clear()
        ' The list is rebuilt with an empty entry at index 0, selected before Find_Ports runs, so
        ' the combo box has a valid selection even if no ports are added.
        ComboBox_port.Items.Add("")
        ComboBox_port.SelectedIndex = 0
        Find_Ports()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is released only on an explicit dispose, not from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally so the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
