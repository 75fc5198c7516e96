' Handles the server side of the main form: fetching and checking a configuration file over FTP,
' deleting it, editing name fields, and running a TCP link to a device identified by IMEI. A
' downloaded file is checked block by block. Each data byte is transformed and stored in Config,
' and show_config then displays the result. The connect button opens a TcpClient wrapped in a
' ConnectedClient whose callback, messageReceived, only queues incoming data in DataQueue.
' messageReceived_ takes the same four values, parses them and passes well-formed packets to
' RefreshGUI through doGUI, while RemoveClient reopens the link as long as client_start is True.
Imports System.IO
Imports System.Net.Sockets

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    '---------------------------- Переменные формы 2-----------------------------

    '---------------------------- Переменные формы 4-----------------------------
    '------------------------------------Debug---------------------------------------

    '---------------------------- Переменные формы 7-----------------------------

    '------------------------------------------debug-------------------------------------

#Disable Warning IDE1006 ' Стили именования
#Enable Warning IDE1006 ' Стили именования

    '------------------------------ Form 2 event -------------------------
    Private Sub Button_server_download_file_Click(sender As Object, e As EventArgs) Handles Button_server_download_file.Click

        ' Downloads the named file into the Label_path folder, then reads it as exactly 8 blocks
        ' of 1034 bytes: a 6-byte header, 1024 data bytes, one XOR checksum and a 3-byte trailer.
        ' Any mismatch shows the format message and jumps to sysparam_ini; blocks decoded before
        ' the mismatch stay written in Config.
        Dim FileName As String
        Dim mytext As String
        Dim len, var As Integer
        ' Msk holds the eight bits of the current byte, with Msk(i) being bit i; ReDim(8) makes
        ' nine slots, of which 0 to 7 are used.
        Dim Msk() As Boolean
        Dim Msg_format As String
        Dim sm, temp As Byte

        Try
            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False

            If TextBox_server_file_name.Text.Length > 0 Then
                FileName = Label_path.Text + "\" + TextBox_server_file_name.Text

                ' FTP_done is cleared before the transfer so that a True value left from an
                ' earlier transfer cannot let this file through the check below.
                FTP_done = False
                FTPDownloadFile(FileName, FTP_URI + TextBox_server_file_name.Text, "FTP_USER", "FTP_PASSWORD")
                Msg_format = "НЕВЕРНЫЙ ФОРМАТ ФАЙЛА!!!"
                If (FTP_done = True) Then

                    Dim msk_cnt, cfg_cnt, config_i, config_cnt As Integer

                    ReDim Msk(8)
                    cfg_cnt = 0
                    config_cnt = 0
                    config_i = 0

                    Dim byt As Byte
                    Dim r As New BinaryReader(File.Open(FileName, FileMode.Open))
                    len = r.BaseStream.Length
                    ' 8 blocks × (6 header + 1024 data + 1 checksum + 3 trailer) = 8 × 1034 = 8272
                    ' = 8192 + 80. The reader is closed by hand here because the Using block below
                    ' has not started yet.
                    If len <> 8192 + 80 Then
                        r.Close()
                        MsgBox(Msg_format)
                        GoTo sysparam_ini
                    End If
                    ' Leaving this block by any route, including the GoTo jumps, disposes the
                    ' reader and its file stream.
                    Using r
                        ' Each header is 's', a byte equal to RADIO_16_MIN_MAX_W, 'a', 'r', a zero
                        ' byte, then the block's own index 0 to 7.
                        For config_cnt = 0 To 7

                            byt = r.ReadByte()

                            If byt <> AscW("s") Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> RADIO_16_MIN_MAX_W Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> AscW("a") Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> AscW("r") Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> 0 Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            ' The index byte must equal the loop counter, so the blocks must
                            ' appear in order 0, 1, … 7.
                            If byt <> config_cnt Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            ' sm is reset for each block and collects the XOR of that block's
                            ' decoded bytes, to be compared with the stored checksum byte.
                            sm = 0

                            ' config_i is not reset between blocks, so the eight blocks fill
                            ' Config at indexes 0 to 8191 in sequence.
                            For cfg_cnt = 0 To (1024) - 1
                                byt = r.ReadByte()
                                temp = byt

                                ' Bits are peeled from the top. When the bit above was set, that
                                ' bit is subtracted first, so temp stays below the next power of
                                ' two and var is always 0 or 1. For 0x12 only Msk(4) and Msk(1)
                                ' come out True.
                                var = temp \ &H80

                                If var = 1 Then
                                    Msk(7) = True
                                Else
                                    Msk(7) = False
                                End If
                                If var = 0 Then var = temp \ &H40 Else temp -= &H80 * 1 : var = temp \ &H40
                                If var = 1 Then
                                    Msk(6) = True
                                Else
                                    Msk(6) = False
                                End If

                                If var = 0 Then var = temp \ &H20 Else temp -= &H40 * 1 : var = temp \ &H20
                                If var = 1 Then
                                    Msk(5) = True
                                Else
                                    Msk(5) = False
                                End If

                                If var = 0 Then var = temp \ &H10 Else temp -= &H20 * 1 : var = temp \ &H10
                                If var = 1 Then
                                    Msk(4) = True
                                Else
                                    Msk(4) = False
                                End If

                                If var = 0 Then var = temp \ &H8 Else temp -= &H10 * 1 : var = temp \ &H8
                                If var = 1 Then
                                    Msk(3) = True
                                Else
                                    Msk(3) = False
                                End If

                                If var = 0 Then var = temp \ &H4 Else temp -= &H8 * 1 : var = temp \ &H4
                                If var = 1 Then
                                    Msk(2) = True
                                Else
                                    Msk(2) = False
                                End If

                                If var = 0 Then var = temp \ &H2 Else temp -= &H4 * 1 : var = temp \ &H2
                                If var = 1 Then
                                    Msk(1) = True
                                Else
                                    Msk(1) = False
                                End If

                                If var = 0 Then var = temp \ &H1 Else temp -= &H2 * 1 : var = temp \ &H1
                                If var = 1 Then
                                    Msk(0) = True
                                Else
                                    Msk(0) = False
                                End If

                                ' Rebuilds the byte with its nibbles swapped and every bit
                                ' inverted: source bits 3..0 go to 7..4 and bits 7..4 go to 3..0,
                                ' each set only where the source bit was clear. For 0x12 (0001
                                ' 0010) the result is 0x80+0x40+0x10+0x08+0x04+0x02 = 0xDE.
                                var = 0

                                If Msk(3) = False Then var += &H80 * 1

                                If Msk(2) = False Then var += &H40 * 1

                                If Msk(1) = False Then var += &H20 * 1

                                If Msk(0) = False Then var += &H10 * 1

                                If Msk(7) = False Then var += &H8 * 1

                                If Msk(6) = False Then var += &H4 * 1

                                If Msk(5) = False Then var += &H2 * 1

                                If Msk(4) = False Then var += &H1 * 1

                                byt = var

                                ' The checksum is taken over the decoded bytes, not the raw bytes
                                ' read from the file.
                                sm = sm Xor byt

                                Config(config_i) = byt
                                config_i += 1

                            Next

                            byt = r.ReadByte()

                            If byt <> sm Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            ' Each trailer is a byte equal to RADIO_1_MIN_MAX_W, then 'n', then a
                            ' byte equal to OUTPUT_STATE_W.
                            byt = r.ReadByte()

                            If byt <> RADIO_1_MIN_MAX_W Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> AscW("n") Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                            byt = r.ReadByte()

                            If byt <> OUTPUT_STATE_W Then
                                MsgBox(Msg_format)
                                GoTo sysparam_ini
                            End If

                        Next
                    End Using

                    ' Reached only after all eight blocks pass every header, checksum and trailer
                    ' check.
                    show_config()

                    MsgBox("Настройки считаны успешно")
                End If

            Else
                MsgBox("Введите имя файла!")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

' Normal completion, every format failure, the empty-name case and a caught exception all arrive
' here, so each path re-enables the three FTP buttons.
sysparam_ini:
        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True
    End Sub
    ''' <summary>
    ''' Deletes the named file on the FTP server. The buttons are disabled during the call and
    ''' re-enabled afterwards even if it throws, because the exception is caught before the
    ''' re-enable lines.
    ''' </summary>
    Private Sub Button_server_delete_file_Click(sender As Object, e As EventArgs) Handles Button_server_delete_file.Click
        Dim FileName As String

        Try
            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False

            If TextBox_server_file_name.Text.Length > 0 Then
                FileName = Label_path.Text + "\" + TextBox_server_file_name.Text
                FTP_done = False
                FtpDeleteFile(FTP_URI + TextBox_server_file_name.Text, "FTP_USER", "FTP_PASSWORD")
            Else
                MsgBox("Введите имя файла!")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True
    End Sub
    ''' <summary>
    ''' Limits the name to codes 32 to 126 (the three ranges together) and at most 15 characters,
    ''' then stores it for the selected sensor, indexed 1-based so sensor 1 writes IButton_cfg(0).
    ''' The text is cut just before the first character outside that range, e.g. "Door#1" followed
    ''' by a tab and "X" becomes "Door#1". Assigning Text raises TextChanged again, so the handler
    ''' runs once more on the shortened value.
    ''' </summary>
    Private Sub TextBox_ibutton_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ibutton_name.TextChanged
        Dim i As Integer
        Dim name As String
        Dim chr As Integer

        Try
            name = TextBox_ibutton_name.Text
            If (name <> "") Then
                For i = 1 To Len(name)

                    If Len(name) <> 0 Then
                        chr = Asc(Mid(name, i, 1))
                        ' The empty Then branch lets accepted characters through unchanged.
                        If (chr >= 32 And chr <= 64) Or (chr >= 65 And chr <= 96) Or (chr >= 97 And chr <= 126) Then

                        Else
                            TextBox_ibutton_name.Text = Mid(TextBox_ibutton_name.Text, 1, i - 1)
                        End If
                    End If

                Next
                ' The length cap is applied after filtering, so 20 valid characters keep only the
                ' first 15.
                If Len(TextBox_ibutton_name.Text) > 15 Then
                    TextBox_ibutton_name.Text = Mid(TextBox_ibutton_name.Text, 1, 15)
                End If
            End If
            ' An empty box also reaches this line and stores an empty name.
            IButton_cfg(sensor - 1).name = TextBox_ibutton_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same character filtering and 15-character limit as the iButton name, but the result goes to
    ''' owner_cfg for the current sensor.
    ''' </summary>
    Private Sub TextBox_owner_name_TextChanged(sender As Object, e As EventArgs) Handles TextBox_owner_name.TextChanged
        Dim i As Integer
        Dim name As String
        Dim chr As Integer

        Try
            name = TextBox_owner_name.Text
            If (name <> "") Then
                For i = 1 To Len(name)

                    If Len(name) <> 0 Then
                        chr = Asc(Mid(name, i, 1))
                        If (chr >= 32 And chr <= 64) Or (chr >= 65 And chr <= 96) Or (chr >= 97 And chr <= 126) Then
                        Else
                            TextBox_owner_name.Text = Mid(TextBox_owner_name.Text, 1, i - 1)
                        End If
                    End If

                Next
                If Len(TextBox_owner_name.Text) > 15 Then
                    TextBox_owner_name.Text = Mid(TextBox_owner_name.Text, 1, 15)
                End If
            End If
            owner_cfg(sensor - 1).name = TextBox_owner_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the check box into the current sensor's owner entry, again indexed by sensor - 1.
    ''' </summary>
    Private Sub CheckBox_owner_sms_first_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_owner_sms_first.CheckedChanged
        owner_cfg(sensor - 1).sms_first = CheckBox_owner_sms_first.Checked
    End Sub
    ''' <summary>
    ''' Works as a one-shot: it puts the label back to its bare prefix and stops the timer, so each
    ''' restart of the timer gives exactly one reset.
    ''' </summary>
    Private Sub Timer_rf_data_Tick(sender As Object, e As EventArgs) Handles Timer_rf_data.Tick
        Try
            Label_rf_data.Text = "Радиоприемник: "
            Timer_rf_data.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    '------------------------------ Form 4 event -------------------------
    Private Sub Button_server_Click(sender As Object, e As EventArgs) Handles Button_server.Click
        ' Toggles the TCP link. The IMEI, code and server are written under HKEY_CURRENT_USER
        ' before either branch runs, so they are kept even if the connection then fails.
        Button_server.Enabled = False
        Try
            Button_server.Enabled = False
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_OKO", "imei", TextBox_imei.Text)
            online_server = TextBox_tcp_server.Text
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_OKO", "code", TextBox_code_.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_OKO", "tcp_server", TextBox_tcp_server.Text)

            If (connected = False) Then

                Try
                    Dim time As Date
                    Dim str_fn As String

                    time = Date.Now

                    ' The date is converted to text in the current culture's format, and each
                    ' separator it may contain is replaced by a dash so the text can be used in a
                    ' file name.
                    str_fn = Replace(time, ":", "-")
                    str_fn = Replace(str_fn, " ", "-")
                    str_fn = Replace(str_fn, ".", "-")
                    str_fn = Replace(str_fn, "\", "-")
                    str_fn = Replace(str_fn, "/", "-")

                    ' The log name joins HW, IMEI and SW (dots turned into underscores), "log_"
                    ' and the timestamp, and places the file in the Label_path folder.
                    File_Name_log = Label_path.Text + "\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_" + "log_" + str_fn + ".txt"

                    Mode = 0
                Catch ex As Exception

                End Try
                ' The TcpClient constructor connects immediately. If it throws, the outer Catch
                ' shows the message, and connected stays False because it is set only after this
                ' line.
                Dim client = New TcpClient(online_server, online_server_port)
                connected = True
                Button_download.Enabled = True
                Button_upload.Enabled = True
                Button_server.Text = "Отсоединиться"
                TextBox_code_.Enabled = False
                TextBox_imei.Enabled = False

                TextBox_tcp_server.Enabled = False

                Label_current_data.Visible = True
                Label_current_data.Text = ""

                ' messageReceived is registered as the client's callback and only queues what it
                ' receives.
                connClient = New ConnectedClient(client, Me, True, AddressOf messageReceived)
                clients.Add(connClient)

                connClient.imei = TextBox_imei.Text
                ' Both startup messages use the same braced frame of IMEI, a /COMMAND: field and a
                ' trailing tag; the first carries an empty command, the second the code followed
                ' by "70".
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:;" + "/OKO-CONFIGURATOR}" + vbNewLine)
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + TextBox_code_.Text + "70" + ";" + "/OKO-CONFIGURATOR}" + vbNewLine)
                ' While client_start is True, RemoveClient reconnects when this link is dropped.
                client_start = True
            Else
                Try

                    Mode = 5

                Catch ex As Exception
                End Try
                connected = False
                ' Download and upload stay enabled when COMconnected is still True.
                If COMconnected = False Then
                    Button_download.Enabled = False
                    Button_upload.Enabled = False
                End If
                Button_server.Text = "Соединиться"
                TextBox_code_.Enabled = True
                TextBox_imei.Enabled = True
                TextBox_tcp_server.Enabled = True

                ' client_start is cleared before the sockets are closed, so any RemoveClient call
                ' that follows does not open a new connection.
                client_start = False
                Dim client As ConnectedClient

                Label_current_data.Visible = False

                ' Every client in the list is closed, not only connClient.
                For Each client In clients
                    client.CloseSocket()
                Next client
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Button_server.Enabled = True
    End Sub
    ''' <summary>
    ''' Callback given to each ConnectedClient. It packs the sender, text, removal flag and IMEI
    ''' into an Object array and enqueues it on DataQueue without touching any control. The array
    ''' has upper bound 4, so slot 4 stays Nothing. messageReceived_ accepts the same four values.
    ''' </summary>
    Private Sub messageReceived(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)
        Try
            Dim mesage_data(4) As Object
            mesage_data(0) = sender
            mesage_data(1) = message
            mesage_data(2) = remove_client
            mesage_data(3) = imei
            DataQueue.Enqueue(mesage_data)
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Drops a client from the list; the Contains check makes a repeated call for the same client
    ''' do nothing. While client_start is True and the IMEI matches the box, it connects to the same
    ''' server again, makes the new client the current connClient and repeats the two startup
    ''' messages. A failed connect is caught and shown, and no retry follows.
    ''' </summary>
    Public Sub RemoveClient(client As ConnectedClient, ByVal imei As String)
        Try
            If clients.Contains(client) Then
                clients.Remove(client)
                If client_start Then
                    If TextBox_imei.Text = imei Then

                        Dim client1 = New TcpClient(online_server, online_server_port)
                        Dim connClient1 As New ConnectedClient(client1, Me, True, AddressOf messageReceived)
                        clients.Add(connClient1)
                        connClient = connClient1

                        connClient1.imei = TextBox_imei.Text
                        connClient1.SendMessage("{" + TextBox_imei.Text + "/COMMAND:;" + "/OKO-CONFIGURATOR}" + vbNewLine)
                        connClient1.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + TextBox_code_.Text + "70" + ";" + "/OKO-CONFIGURATOR}" + vbNewLine)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Processes one received item. A removal is reported with option 0 and handed to RemoveClient.
    ''' Otherwise the text needs exactly one '{', exactly one '}' after it, and at least two
    ''' comma-separated fields between them. For example, "xx{12345,A,B}" plus a newline yields
    ''' "12345,A,B", which goes out with option 3 and is answered with an empty command. A first
    ''' field that differs from the socket's IMEI is reported with option 2 but is still processed.
    ''' </summary>
    Private Sub messageReceived_(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)
        Try
            Dim add_error As Boolean
            Dim mesage_properties As mesage_properties_str

            add_error = False
            If remove_client = True Then
                mesage_properties.message = imei
                mesage_properties.options = 0
                doGUI(mesage_properties)
                RemoveClient(sender, imei)
            Else
                ' Texts starting with COMMAND_PREF are not reported with option 1, and doGUI
                ' ignores option 1 anyway.
                If message.Length > COMMAND_PREF.Length Then
                    If message.Substring(0, COMMAND_PREF.Length).Equals(COMMAND_PREF) Then
                    Else
                        mesage_properties.message = message
                        mesage_properties.options = 1
                        doGUI(mesage_properties)
                    End If
                Else
                    mesage_properties.message = message
                    mesage_properties.options = 1
                    doGUI(mesage_properties)
                End If

                Dim messages_a() As String
                messages_a = Split(message, "{")

                If messages_a.Length = 2 Then
                    Dim messages_b() As String
                    messages_b = Split(messages_a(1), "}")
                    If messages_b.Length = 2 Then
                        ' message is rewritten to just the braced part, so the checks below see it
                        ' without the text around it.
                        message = "{" & messages_b(0) + "}"
                        Dim messages_n() As String
                        messages_n = Split(messages_b(0), ",")

                        If messages_n.Length > 1 Then
                            If messages_n(0).Equals(sender.imei) = False Then
                                mesage_properties.message = "Ошибка в сокете " + sender.imei + ", получен пакет: " + message
                                mesage_properties.options = 2
                                doGUI(mesage_properties)
                            End If

                            mesage_properties.message = messages_b(0)
                            mesage_properties.options = 3

                            doGUI(mesage_properties)

                            sender.SendMessage("{" + sender.imei + "/COMMAND:;" + "/OKO-CONFIGURATOR}" + vbNewLine)
                        Else
                            add_error = True
                        End If
                    Else
                        add_error = True
                    End If
                Else
                    add_error = True

                End If

                ' A message that starts with COMMAND_PREF at this point is never reported as an
                ' unknown format, even when the brace parsing failed.
                If message.Length > COMMAND_PREF.Length Then
                    If message.Substring(0, COMMAND_PREF.Length).Equals(COMMAND_PREF) Then
                        add_error = False
                    End If
                End If

                If add_error = True Then
                    mesage_properties.message = "Неизвестный формат пакета: " + message
                    mesage_properties.options = 2
                    doGUI(mesage_properties)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Searches the list in order and returns the first client whose imei equals name, or Nothing
    ''' when none matches or the list is empty.
    ''' </summary>
    Private Function GetClientByIMEI(ByVal name As String) As ConnectedClient
        Dim client As ConnectedClient
        Try

            For Each client In clients
                If client.imei = name Then
                    Return client
                End If
            Next client
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Only option 3, a parsed packet body, reaches RefreshGUI; options 0, 1 and 2 are dropped
    ''' here.
    ''' </summary>
    Private Sub doGUI(data As mesage_properties_str)
        Try

            If data.options = 3 Then
                RefreshGUI(data.message)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Converts a hex string to binary digits left-padded with zeros to eight characters, e.g. "A"
    ''' → 10 → "1010" → "00001010". Values above FF give more than eight digits and are returned as
    ''' they are, so "1FF" gives "111111111". Text that cannot be parsed as hex is caught and shown,
    ''' and an empty string is returned.
    ''' </summary>
    Private Function hex_8bits(ByVal s As String) As String
        Dim ret As String = ""
        Dim octal As Integer
        Try
            octal = Convert.ToInt32(s, 16)
            ret = Convert.ToString(octal, 2)
            If (ret.Length = 1) Then
                ret = "0000000" + ret
            End If
            If (ret.Length = 2) Then
                ret = "000000" + ret
            End If
            If (ret.Length = 3) Then
                ret = "00000" + ret
            End If
            If (ret.Length = 4) Then
                ret = "0000" + ret
            End If
            If (ret.Length = 5) Then
                ret = "000" + ret
            End If
            If (ret.Length = 6) Then
                ret = "00" + ret
            End If
            If (ret.Length = 7) Then
                ret = "0" + ret
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
        Return ret
    End Function
End Class
