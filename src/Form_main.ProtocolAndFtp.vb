' Form_main's event handlers for a security-device configurator: protocol, input, owner-code and
' GPRS fields, plus FTP transfer of the configuration to a server. Each text handler filters its
' own text box as the user types; setting the text again re-raises the handler, so it runs once
' more on the corrected value. Per-input settings go into arrays such as vxod_cfg, owner_cfg,
' termo_cfg and radio_cfg at slot sensor - 1, so sensor is 1-based. The upload button encodes
' Config into a block-framed, bit-scrambled file, writes it under Label_path, and sends it with
' FtpUploadFile. All FTP helpers set FTP_done only on success, and downloadClicked/uploadClicked
' decide whether a success message appears.
Imports System.IO
Imports System.Net
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLabel_tcp_server_midalio As LinkLabel

    ''' <summary>
    ''' Keeps TextBox_ID to at most four decimal digits. At the first non-digit the text is cut to
    ''' the digits before it, or reset to "0001" if the very first character is bad. Examples: "12a"
    ''' becomes "12", "a5" becomes "0001".
    ''' </summary>
    Private Sub TextBox_ID_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ID.TextChanged
        Dim i As Integer
        Try
            Dim Str_check As String = TextBox_ID.Text

            If Str_check = "" Then

            Else
                For i = 1 To Len(Str_check)
                    If Mid(Str_check, i, 1) <> "0" And Mid(Str_check, i, 1) <> "1" And Mid(Str_check, i, 1) <> "2" And Mid(Str_check, i, 1) <> "3" And Mid(Str_check, i, 1) <> "4" And Mid(Str_check, i, 1) <> "5" And Mid(Str_check, i, 1) <> "6" And Mid(Str_check, i, 1) <> "7" And Mid(Str_check, i, 1) <> "8" And Mid(Str_check, i, 1) <> "9" Then
                        ' Mid is 1-based, so Mid(s, 1, i - 1) keeps the i - 1 characters before
                        ' the bad one. This assignment re-enters the handler with the shorter
                        ' text.
                        Str_check = Mid(Str_check, 1, i - 1)
                        If i = 1 Then
                            Str_check = "0001"
                        End If
                        TextBox_ID.Text = Str_check

                        Exit For
                    End If
                Next
                ' The length check uses the possibly truncated Str_check, so "12345x" is first cut
                ' to "12345" and then, being longer than four, replaced by "0001".
                If Str_check = "" Then
                Else
                    If Len(Str_check) > 4 Then
                        TextBox_ID.Text = "0001"
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Index 2 and 3 show the ID field. Index 4 locks both ports to 3030. Index 0 and 1 preset the
    ''' primary port and server and clear the secondary ones. Other indexes leave the port and
    ''' server text unchanged.
    ''' </summary>
    Private Sub ComboBox_protocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_protocol.SelectedIndexChanged
        If ComboBox_protocol.SelectedIndex > 1 And ComboBox_protocol.SelectedIndex < 4 Then
            Label_ID.Visible = True
            TextBox_ID.Visible = True
        Else
            Label_ID.Visible = False
            TextBox_ID.Visible = False
        End If

        ' Ports are re-enabled for every index but 4, so leaving protocol 4 frees the boxes while
        ' keeping the 3030 values until another preset or the user changes them.
        If ComboBox_protocol.SelectedIndex = 4 Then
            TextBox_Port1.Text = "3030"
            TextBox_Port2.Text = "3030"
            TextBox_Port1.Enabled = False
            TextBox_Port2.Enabled = False
        Else
            TextBox_Port1.Enabled = True
            TextBox_Port2.Enabled = True
        End If

        If ComboBox_protocol.SelectedIndex = 1 Then
            TextBox_Port1.Text = "31200"
            TextBox_Port2.Text = ""
            TextBox_Server1.Text = "monitor.alarm-relay.example"
            TextBox_Server2.Text = ""
        End If
        If ComboBox_protocol.SelectedIndex = 0 Then
            TextBox_Port1.Text = "80"
            TextBox_Port2.Text = ""
            TextBox_Server1.Text = "server.alarm-hub.example"
            TextBox_Server2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only the tooltip changes here. Index 0 arms when minus appears on the input and disarms when
    ''' it is broken, index 1 is the reverse, and index 2 toggles the armed state on each pulse.
    ''' </summary>
    Private Sub ComboBox_oxr_vxod_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_oxr_vxod_type.SelectedIndexChanged
        If ComboBox_oxr_vxod_type.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При появлении минуса на входе происходит постановка на охрану, при обрыве минуса - снятие с охраны")
        End If
        If ComboBox_oxr_vxod_type.SelectedIndex = 1 Then
            ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При обрыве минуса на входе происходит постановка на охрану, при появлении минуса - снятие с охраны")
        End If
        If ComboBox_oxr_vxod_type.SelectedIndex = 2 Then
            ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны на противоположенное значение")
        End If
    End Sub

    ''' <summary>
    ''' Stores the loop type of the current input and rebuilds its tooltip and the 24-hour fault
    ''' checkbox. The checkbox is hidden first and re-shown only for types 1, 2 and 3, the last one
    ''' except when device type 3 is selected.
    ''' </summary>
    Private Sub ComboBox_vxod_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_type.SelectedIndexChanged
        vxod_cfg(sensor - 1).type = ComboBox_vxod_type.SelectedIndex
        CheckBox_kz_obriv_24h.Visible = False
        If ComboBox_vxod_type.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика. Тревожные контакты датчика подключаются напрямую к шлейфу (без резистора)")
        End If
        If ComboBox_vxod_type.SelectedIndex = 1 Then
            CheckBox_kz_obriv_24h.Visible = True
            CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ шлейфа"
            ' Type 1 covers short-circuit monitoring with a 3 kOhm series resistor, so the
            ' checkbox offers 24-hour short-circuit control only.
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")

            ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм.")

        End If
        If ComboBox_vxod_type.SelectedIndex = 2 Then
            CheckBox_kz_obriv_24h.Visible = True
            CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
            ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")

            ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно тревожным контактам датчика устанавливается резистор номиналом 2кОм.")

        End If
        ' On device type 3, loop type 3 is described as reserved and acting like a plain loop, so
        ' the checkbox stays hidden.
        If ComboBox_vxod_type.SelectedIndex = 3 Then
            If ComboBox_device_type.SelectedIndex = 3 Then
                ToolTip1.SetToolTip(ComboBox_vxod_type, "Резерв (равносильно простому шлейфу)")
            Else
                CheckBox_kz_obriv_24h.Visible = True
                CheckBox_kz_obriv_24h.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
                ToolTip1.SetToolTip(CheckBox_kz_obriv_24h, "Установите ""галку"" для ""круглосуточного"" контроля ""КОРОТКОГО ЗАМЫКАНИЯ"" и ""ОБРЫВА"" шлейфа - оповещение как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
                ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчика, КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчика устанавливается резистор номиналом 3кОм, паралельно шлейфу устанавливается резистор номиналом 13кОм.")
            End If
        End If
        ' On device types 2 and 5, loop type 3 wires two sensors on one loop: input ind and input
        ' ind + 4.
        If ComboBox_device_type.SelectedIndex = 2 Or ComboBox_device_type.SelectedIndex = 5 Then
            If ComboBox_vxod_type.SelectedIndex = 3 Then
                ' Inputs above 4 fold back onto their partner. For example, sensor 6 gives ind 2,
                ' so the tooltip names sensors 2 and 6.
                Dim ind = sensor
                If ind > 4 Then
                    ind -= 4
                End If

                ToolTip1.SetToolTip(ComboBox_vxod_type, "Контролируется: ТРЕВОГА/ВОССТАНОВЛЕНИЕ датчиков-" + ind.ToString + ",-" + (ind + 4).ToString + ", КОРОТКОЕ ЗАМЫКАНИЕ и ОБРЫВ шлейфа. Последовательно с тревожными контактами датчиков устанавливается резистор номиналом 1кОм, паралельно тревожным контактам датчика-" + ind.ToString + " устанавливается резистор номиналом 1кОм, паралельно тревожным контактам датчика-" + (ind + 4).ToString + " устанавливается резистор номиналом 2кОм.")
                ' Only inputs 1 to 4 reveal the paired input: child nodes 4 to 7 of tree node 1
                ' get the labels "5" to "8" and the matching state labels appear. Any other loop
                ' type blanks and hides them again.
                If sensor = 1 Then
                    TreeView_Config.Nodes(1).Nodes(4).Text = "5"
                    Label_input_5_state.Visible = True
                End If
                If sensor = 2 Then
                    TreeView_Config.Nodes(1).Nodes(5).Text = "6"
                    Label_input_6_state.Visible = True
                End If
                If sensor = 3 Then
                    TreeView_Config.Nodes(1).Nodes(6).Text = "7"
                    Label_input_7_state.Visible = True
                End If
                If sensor = 4 Then
                    TreeView_Config.Nodes(1).Nodes(7).Text = "8"
                    Label_input_8_state.Visible = True
                End If
            Else
                If sensor = 1 Then
                    TreeView_Config.Nodes(1).Nodes(4).Text = ""
                    Label_input_5_state.Visible = False
                End If
                If sensor = 2 Then
                    TreeView_Config.Nodes(1).Nodes(5).Text = ""
                    Label_input_6_state.Visible = False
                End If
                If sensor = 3 Then
                    TreeView_Config.Nodes(1).Nodes(6).Text = ""
                    Label_input_7_state.Visible = False
                End If
                If sensor = 4 Then
                    TreeView_Config.Nodes(1).Nodes(7).Text = ""
                    Label_input_8_state.Visible = False
                End If
            End If
        End If

    End Sub

    Private Sub Label_vxod_gr_Click(sender As Object, e As EventArgs) Handles Label_vxod_gr.Click

    End Sub

    ''' <summary>
    ''' Stores the input mode and picks the tooltip for the delay combo and its label. The default
    ''' text says the delay has no effect, and only mode 1 (pulse counter) keeps it.
    ''' </summary>
    Private Sub ComboBox_vxod_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_vxod_mode.SelectedIndexChanged
        Dim Vhod_delay_tip As String
        Dim Vhod_delay_tip_group As String
        Dim Vhod_delay_tip_counter As String
        Vhod_delay_tip = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
        Vhod_delay_tip_group = "Установить задержку постановки на охрану этим входом."
        Vhod_delay_tip_counter = "Никак не влияет в этом режиме"
        vxod_cfg(sensor - 1).mode = ComboBox_vxod_mode.SelectedIndex
        If ComboBox_vxod_mode.SelectedIndex = 0 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "Охранный вход")
            ' Mode 0 is the guard input, where the delay postpones the alarm after a trigger.
            ' Modes 2 to 4 arm or disarm groups, where it becomes an arming delay.
            Vhod_delay_tip_counter = Vhod_delay_tip
        End If
        If ComboBox_vxod_mode.SelectedIndex = 1 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "Счетчик импульсов")
        End If
        If ComboBox_vxod_mode.SelectedIndex = 2 Then
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При переходе входа в состояние НОРМА происходит постановка на охрану указанных Групп, при ТРЕВОГА - снятие с охраны")
            Vhod_delay_tip_counter = Vhod_delay_tip_group
        End If
        If ComboBox_vxod_mode.SelectedIndex = 3 Then
            Vhod_delay_tip_counter = Vhod_delay_tip_group
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При переходе входа в состояние ТРЕВОГА происходит постановка на охрану указанных Групп, при НОРМА - снятие с охраны")
        End If
        If ComboBox_vxod_mode.SelectedIndex = 4 Then
            Vhod_delay_tip_counter = Vhod_delay_tip_group
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "При каждом импульсе на входе (появление/исчезновение минуса) происходит изменение состояния охраны указанных Групп на противоположенное значение")
        End If

        ToolTip1.SetToolTip(ComboBox_vxod_delay, Vhod_delay_tip_counter)
        ToolTip1.SetToolTip(Label_vxod_delay, Vhod_delay_tip_counter)

    End Sub


    ''' <summary>
    ''' Saves the 24-hour short-circuit/break checkbox into the current input's slot. The checkbox
    ''' text changes with the loop type, but the stored field is the same.
    ''' </summary>
    Private Sub CheckBox_kz_obriv_24h_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_kz_obriv_24h.CheckedChanged
        vxod_cfg(sensor - 1).kz_obriv_24h = CheckBox_kz_obriv_24h.Checked
    End Sub

    ''' <summary>
    ''' Keeps TextBox_tx_code to at most five binary digits. A bad first character or an over-long
    ''' value resets it to "00000". Otherwise text after the first non-binary character is dropped,
    ''' so "1021" becomes "10".
    ''' </summary>
    Private Sub TextBox_tx_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_tx_code.TextChanged
        Dim i As Integer
        Dim Str_check As String = TextBox_tx_code.Text
        If Str_check = "" Then

        Else
            For i = 1 To Len(Str_check)

                If Mid(Str_check, i, 1) <> "0" And Mid(Str_check, i, 1) <> "1" Then
                    Str_check = Mid(Str_check, 1, i - 1)
                    If i = 1 Then
                        Str_check = "00000"
                    End If
                    TextBox_tx_code.Text = Str_check
                    Exit For
                End If
            Next
            If Str_check = "" Then
            Else
                If Len(Str_check) > 5 Then
                    TextBox_tx_code.Text = "00000"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps the owner PIN to at most four decimal digits and stores it for the current owner slot.
    ''' A bad first character gives "1111", and an over-long value gives the slot number repeated
    ''' four times, e.g. sensor 3 gives "3333".
    ''' </summary>
    Private Sub TextBox_owner_code_TextChanged(sender As Object, e As EventArgs) Handles TextBox_owner_code.TextChanged
        Dim i As Integer
        Try
            Dim Str_check As String = TextBox_owner_code.Text

            If Str_check = "" Then

            Else
                For i = 1 To Len(Str_check)
                    If Mid(Str_check, i, 1) <> "0" And Mid(Str_check, i, 1) <> "1" And Mid(Str_check, i, 1) <> "2" And Mid(Str_check, i, 1) <> "3" And Mid(Str_check, i, 1) <> "4" And Mid(Str_check, i, 1) <> "5" And Mid(Str_check, i, 1) <> "6" And Mid(Str_check, i, 1) <> "7" And Mid(Str_check, i, 1) <> "8" And Mid(Str_check, i, 1) <> "9" Then
                        Str_check = Mid(Str_check, 1, i - 1)
                        If i = 1 Then
                            Str_check = "1111"
                        End If
                        ' Re-entering via this assignment already stores the corrected PIN. The
                        ' outer call then stores the same final text again at the end.
                        TextBox_owner_code.Text = Str_check
                        Exit For
                    End If
                Next
                If Str_check = "" Then
                Else
                    If Len(Str_check) > 4 Then
                        TextBox_owner_code.Text = sensor.ToString + sensor.ToString + sensor.ToString + sensor.ToString
                    End If
                End If
            End If
            ' Runs whether or not the text was corrected, so an empty box stores an empty PIN.
            owner_cfg(sensor - 1).pin = TextBox_owner_code.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the first link's data before starting it, because Process.Start opens the URL from
    ''' e.Link.LinkData in the system's default handler.
    ''' </summary>
    Private Sub LinkLabel_tcp_server_midalio_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_tcp_server_oko.LinkClicked
        LinkLabel_tcp_server_oko.Links(0).LinkData = "http://monitor.alarm-relay.example/update/monitor/"
        LinkLabel_tcp_server_oko.Links(0).Visited = True
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    ''' <summary>
    ''' Limits the GPRS user name to printable ASCII and 31 characters. The three code ranges
    ''' together form the single span &amp;H20 to &amp;H7E.
    ''' </summary>
    Private Sub TextBox_gprs_username_TextChanged(sender As Object, e As EventArgs) Handles TextBox_gprs_username.TextChanged
        Dim i As Integer
        Dim a As Integer
        Try
            Dim Str_check = TextBox_gprs_username.Text

            If Str_check = "" Then
            Else
                ' The loop walks the original Str_check, but each bad character cuts the live text
                ' box to the characters before it. For example, "ab" + Tab + "c" ends as "ab".
                For i = 1 To Len(Str_check)
                    If Len(Str_check) <> 0 Then
                        a = Asc(Mid(Str_check, i, 1))
                        If a >= &H20 And a <= &H40 Or a >= &H41 And a <= &H60 Or a >= &H61 And a <= &H7E Then
                        '41-5a A-Z, 61-7A a-z, 7B-7e |}~
                        Else
                            TextBox_gprs_username.Text = Mid(TextBox_gprs_username.Text, 1, i - 1)
                        End If
                    End If
                Next

                ' Enforced after filtering. Assigning the shortened text re-enters the handler,
                ' which then finds nothing more to trim.
                If Len(TextBox_gprs_username.Text) > 31 Then
                    TextBox_gprs_username.Text = Mid(TextBox_gprs_username.Text, 1, 31)
                Else
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same printable-ASCII and 31-character filtering as the user name, applied to the GPRS
    ''' password box.
    ''' </summary>
    Private Sub TextBox_gprs_password_TextChanged(sender As Object, e As EventArgs) Handles TextBox_gprs_password.TextChanged
        Dim i As Integer
        Dim a As Integer
        Try
            Dim Str_check = TextBox_gprs_password.Text

            If Str_check = "" Then
            Else
                For i = 1 To Len(Str_check)
                    If Len(Str_check) <> 0 Then
                        a = Asc(Mid(Str_check, i, 1))
                        If a >= &H20 And a <= &H40 Or a >= &H41 And a <= &H60 Or a >= &H61 And a <= &H7E Then
                        '41-5a A-Z, 61-7A a-z, 7B-7e |}~
                        Else
                            TextBox_gprs_password.Text = Mid(TextBox_gprs_password.Text, 1, i - 1)
                        End If
                    End If
                Next

                If Len(TextBox_gprs_password.Text) > 31 Then
                    TextBox_gprs_password.Text = Mid(TextBox_gprs_password.Text, 1, 31)
                Else
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records the output chosen for the current temperature sensor's slot.
    ''' </summary>
    Private Sub ComboBox_ds1820_out_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ds1820_out.SelectedIndexChanged
        termo_cfg(sensor - 1).out = ComboBox_ds1820_out.SelectedIndex
    End Sub

    ''' <summary>
    ''' Records the output chosen for the current radio sensor's slot.
    ''' </summary>
    Private Sub ComboBox_radio_out_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_radio_out.SelectedIndexChanged
        radio_cfg(sensor - 1).out = ComboBox_radio_out.SelectedIndex
    End Sub
    ''' <summary>
    ''' Deletes one file at ftpuri with the given credentials. Any failure returns silently, leaving
    ''' FTP_done untouched.
    ''' </summary>
    Private Sub FtpDeleteFile(ByVal ftpuri As String, ByVal ftpusername As String, ByVal ftppassword As String)
        Dim ftpRequest As FtpWebRequest = WebRequest.Create(ftpuri)
        Try
            ftpRequest.Method = WebRequestMethods.Ftp.DeleteFile
            ftpRequest.Credentials = New System.Net.NetworkCredential(ftpusername, ftppassword)

            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse
            ftpResponse.Close()

        Catch ex As Exception
            Return
        End Try
        FTP_done = True
        ' The success message appears only when neither a download nor an upload is flagged.
        If downloadClicked = False And uploadClicked = False Then
            MessageBox.Show("Удаление файла с сервера выполнено.")
        End If
    End Sub
    ''' <summary>
    ''' Sends the whole local file in a single FTP STOR request. ContentLength is set from the bytes
    ''' read before the request stream is opened.
    ''' </summary>
    Private Sub FtpUploadFile(ByVal filetoupload As String, ByVal ftpuri As String, ByVal ftpusername As String, ByVal ftppassword As String)
        Dim ftpRequest As FtpWebRequest = WebRequest.Create(ftpuri)
        Try
            ftpRequest.Method = WebRequestMethods.Ftp.UploadFile
            ftpRequest.Credentials = New System.Net.NetworkCredential(ftpusername, ftppassword)

            Dim WriteData = IO.File.ReadAllBytes(filetoupload)
            ftpRequest.ContentLength = WriteData.Length

            Using stream As IO.Stream = ftpRequest.GetRequestStream
                stream.Write(WriteData, 0, WriteData.Length)
                stream.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
        FTP_done = True
        ' Suppressed while downloadClicked is set, so a combined operation can report once.
        If downloadClicked = False Then
            MessageBox.Show("Загрузка файла на сервер выполнена.")
        End If
    End Sub
    ''' <summary>
    ''' Fetches the whole remote file into memory and writes it to downloadpath, replacing any
    ''' existing file.
    ''' </summary>
    Private Sub FTPDownloadFile(ByVal downloadpath As String, ByVal ftpuri As String, ByVal ftpusername As String, ByVal ftppassword As String)

        Dim URI As String = ftpuri
        Dim client As New WebClient()
        client.Credentials = New System.Net.NetworkCredential(ftpusername, ftppassword)
        ' This call sits outside the Try, so a failed transfer raises to the caller. Only local
        ' write errors are swallowed by the Catch below.
        Dim downLoadFileStream = client.DownloadData(URI)

        Try
            Using writeFile As IO.FileStream = IO.File.Create(downloadpath)
                writeFile.Write(downLoadFileStream, 0, downLoadFileStream.Length)
                writeFile.Close()
            End Using
        Catch ex As Exception
            Return
        End Try
        FTP_done = True
        If uploadClicked = False Then
            MessageBox.Show("Скачивание файла с сервера выполнено.")
        End If
    End Sub

    ''' <summary>
    ''' Builds the configuration file and uploads it. The three server buttons are disabled for the
    ''' duration and re-enabled at the end, even after an exception, because the Catch does not
    ''' return.
    ''' </summary>
    Private Sub Button_server_upload_file_Click(sender As Object, e As EventArgs) Handles Button_server_upload_file.Click

        Try
            Dim bf_group As Integer
            Dim bit(8) As Boolean
            Dim received_byte As Byte
            Dim check_summ As Byte = 0
            Dim received_byte_ch As Byte
            Dim path As String

            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False
            If TextBox_server_file_name.Text.Length > 0 Then

                ' refresh_config runs first, so Config holds the current form values before it is
                ' serialised.
                refresh_config()
                path = Label_path.Text + "\" + TextBox_server_file_name.Text

                ' File.Open with FileMode.Create truncates any existing file of the same name in
                ' Label_path.
                Using writer As BinaryWriter = New BinaryWriter(File.Open(path, FileMode.Create))
                    Dim block_counter = 0
                    Dim flash_adr = 0
                    Dim adr_shift = 0
                    ' Config is read in blocks of BLOCK_SIZE bytes. block_counter is the offset
                    ' within a block and flash_adr the block number. adr_shift is zero, so the
                    ' loop runs while the index is below Config.Length - 1.
                    While block_counter + BLOCK_SIZE * flash_adr < Config.Length + adr_shift - 1
                        received_byte = Config(block_counter + BLOCK_SIZE * flash_adr)
                        'команда на запись в флеш
                        If block_counter = 0 Then
                            check_summ = 0
                            received_byte_ch = 115
                            writer.Write(received_byte_ch)
                            received_byte_ch = RADIO_16_MIN_MAX_W
                            writer.Write(received_byte_ch)
                            received_byte_ch = 97
                            writer.Write(received_byte_ch)
                            received_byte_ch = 114
                            writer.Write(received_byte_ch)
                            ' The address is written high byte first. For example, block 300 above
                            ' IN_7_8_GROUP_W gives 1 then 44.
                            If flash_adr > IN_7_8_GROUP_W Then
                                received_byte_ch = CInt(flash_adr \ &H100)
                                writer.Write(received_byte_ch)
                                received_byte_ch = CInt(flash_adr Mod &H100)
                                writer.Write(received_byte_ch)
                            Else
                                received_byte_ch = CInt(0)
                                writer.Write(received_byte_ch)
                                received_byte_ch = CInt(flash_adr)
                                writer.Write(received_byte_ch)
                            End If
                        End If
                        ' считанный байт лежит в received_byte
                        check_summ = check_summ Xor received_byte
                        received_byte_ch = received_byte
                        ' The bits are peeled off from the top down: bit 7 is value \ &H80, and
                        ' when set, &H80 is subtracted before testing the next power. Each
                        ' quotient is therefore 0 or 1.
                        bf_group = CInt(received_byte_ch \ &H80)
                        If (bf_group = 1) Then
                            bit(7) = True
                        Else
                            bit(7) = False
                        End If
                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H40)
                        Else
                            received_byte_ch = received_byte_ch - &H80
                            bf_group = CInt(received_byte_ch \ &H40)
                        End If
                        If bf_group = 1 Then
                            bit(6) = True
                        Else
                            bit(6) = False
                        End If

                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H20)
                        Else
                            received_byte_ch = received_byte_ch - &H40
                            bf_group = CInt(received_byte_ch \ &H20)
                        End If
                        If (bf_group = 1) Then
                            bit(5) = True
                        Else
                            bit(5) = False
                        End If


                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H10)
                        Else
                            received_byte_ch = received_byte_ch - &H20
                            bf_group = CInt(received_byte_ch \ &H10)
                        End If
                        If (bf_group = 1) Then
                            bit(4) = True
                        Else
                            bit(4) = False
                        End If

                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H8)
                        Else
                            received_byte_ch = received_byte_ch - &H10
                            bf_group = CInt(received_byte_ch \ &H8)
                        End If
                        If (bf_group = 1) Then
                            bit(3) = True
                        Else
                            bit(3) = False
                        End If

                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H4)
                        Else
                            received_byte_ch = received_byte_ch - &H8
                            bf_group = CInt(received_byte_ch \ &H4)
                        End If
                        If (bf_group = 1) Then
                            bit(2) = True
                        Else
                            bit(2) = False
                        End If

                        If bf_group = 0 Then
                            bf_group = CInt(received_byte_ch \ &H2)
                        Else
                            received_byte_ch = received_byte_ch - &H4
                            bf_group = CInt(received_byte_ch \ &H2)
                        End If
                        If (bf_group = 1) Then
                            bit(1) = True
                        Else
                            bit(1) = False
                        End If

                        If bf_group = 0 Then
                            bf_group = received_byte_ch
                        Else
                            received_byte_ch = received_byte_ch - &H2
                            bf_group = received_byte_ch
                        End If
                        If bf_group = 1 Then
                            bit(0) = True
                        Else
                            bit(0) = False
                        End If

                        ' Rebuilds the byte with its two nibbles swapped and every bit inverted:
                        ' bits 3..0 go to bits 7..4, bits 7..4 go to bits 3..0. For example, &H12
                        ' becomes &H21, then &HDE.
                        bf_group = 0
                        If Not bit(3) Then bf_group = bf_group + &H80
                        If Not bit(2) Then bf_group = bf_group + &H40
                        If Not bit(1) Then bf_group = bf_group + &H20
                        If Not bit(0) Then bf_group = bf_group + &H10
                        If Not bit(7) Then bf_group = bf_group + &H8
                        If Not bit(6) Then bf_group = bf_group + &H4
                        If Not bit(5) Then bf_group = bf_group + &H2
                        If Not bit(4) Then bf_group = bf_group + &H1
                        ' received_byte is overwritten only now. The earlier steps worked on the
                        ' copy received_byte_ch, so the checksum above saw the original byte.
                        received_byte = bf_group

                        writer.Write(received_byte)
                        block_counter += 1
                        ' After BLOCK_SIZE data bytes come the block's checksum and three closing
                        ' bytes. A last block shorter than BLOCK_SIZE gets neither.
                        If block_counter = BLOCK_SIZE Then
                            received_byte = check_summ
                            writer.Write(received_byte)

                            block_counter = 0
                            flash_adr += 1
                            received_byte_ch = RADIO_1_MIN_MAX_W
                            writer.Write(received_byte_ch)
                            received_byte_ch = 110
                            writer.Write(received_byte_ch)
                            received_byte_ch = OUTPUT_STATE_W
                            writer.Write(received_byte_ch)
                        End If
                    End While
                End Using
                ' Cleared here so that only a successful FtpUploadFile, which sets it back to
                ' True, marks the transfer as done.
                FTP_done = False
                ' The remote name is the same file name appended to FTP_URI, so the local and
                ' server copies share a name.
                FtpUploadFile(path, FTP_URI & TextBox_server_file_name.Text, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
            Else
                ' An empty file name skips both the file build and the upload, and still reaches
                ' the button re-enable below.
                MsgBox("Введите имя файла!")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True
    End Sub


End Class
