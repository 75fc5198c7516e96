' Runs the main form's serial link to a device. On load it forces a "." decimal separator, creates
' the config and log folders, restores saved fields from the registry and lists the serial ports.
' Opening a port attaches ReadData to the port's DataReceived event and starts an identification
' exchange. The shared Mode field records which reply is expected, and every command sent here
' sets Mode first so ReadData reads the answer correctly. ReadData moves itself onto the UI
' thread, then, per mode, parses identification replies, saves received configuration bytes,
' reports write results, or logs and shows monitoring output.
Imports System.IO.Ports
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.Win32
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Setup order matters: the culture and folders come first, then the saved registry values,
    ''' then the grid rows, and the port list last, so the form is filled before any port can be
    ''' opened.
    ''' </summary>
    Private Sub Form_main_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = "EvtaLix-Belvedor tool, версія 4.2 от 05.06.2023"
            ' A new CultureInfo built from the culture name is writable, so its separator can be
            ' changed and the copy put on the thread; numbers formatted on this thread then use
            ' "." (for example 12.5, not 12,5).
            Dim cul_name As String = Threading.Thread.CurrentThread.CurrentCulture.Name
            Dim c_info As New System.Globalization.CultureInfo(cul_name)
            If Not c_info.NumberFormat.NumberDecimalSeparator.Equals(".") Then
                c_info.NumberFormat.NumberDecimalSeparator = "."
                Threading.Thread.CurrentThread.CurrentCulture = c_info
            End If

            Me.ControlBox = True
            Label_path.Text = Application.StartupPath
            ' Folder creation errors are swallowed so that loading goes on; any later write into
            ' these folders fails there instead.
            Try
                If Not System.IO.Directory.Exists(Application.StartupPath & "\config") Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\config")
                End If
                If Not System.IO.Directory.Exists(Application.StartupPath & "\log") Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\log")
                End If
            Catch ex As Exception
            End Try

            ' Index 2 is the default type; it is reset to 0 below when no saved settings exist or
            ' reading them fails, and a recognised hardware reply in ReadData overrides it again.
            ComboBox_device_type.SelectedIndex = 2

            Try
                ' The "creation" value acts as a flag that settings were saved before; when it is
                ' missing, the default False sends control to the Else branch, which only creates
                ' the subkey and keeps the text boxes as they are.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Configurator_OKO", "creation", False) Then
                    TextBox_imei.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Configurator_OKO", "imei", "введите IMEI прибора")
                    TextBox_code_.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Configurator_OKO", "code", "1234")
                    TextBox_tcp_server.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Configurator_OKO", "tcp_server", online_server)
                    ' The loaded server is copied back into online_server so the rest of the form
                    ' uses the saved address rather than the built-in default.
                    online_server = TextBox_tcp_server.Text
                Else
                    My.Computer.Registry.CurrentUser.CreateSubKey(MY_REGISTRY_SUBKEY)
                    ComboBox_device_type.SelectedIndex = 0
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A second attempt to create the subkey runs in its own Try so that a registry
                ' failure cannot stop the rest of the load.
                Try
                    My.Computer.Registry.CurrentUser.CreateSubKey(MY_REGISTRY_SUBKEY)
                Catch e1 As Exception
                    MsgBox(e1.Message)
                End Try
                ComboBox_device_type.SelectedIndex = 0
            End Try

            'COM порты
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            DataGridView_ext_board.Rows.Add()
            ' Sorting is switched off on all eight columns so clicking a header cannot reorder the
            ' eight fixed rows added above.
            DataGridView_ext_board.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_ext_board.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            'Сокеты
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            DataGridView_sockets.Rows.Add()
            ' The socket grid gets the same treatment: eight rows whose order must stay as added,
            ' so its four columns cannot be sorted.
            DataGridView_sockets.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_sockets.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            set_tips()
            set_default()
            Find_Ports()
            If ComboBox_port.Items.Count = 1 Then 'Только один порт
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#Region "COM port"
    ''' <summary>
    ''' Toggles the port: when connected it closes and locks the session buttons; otherwise it opens
    ''' the chosen port and starts identification.
    ''' </summary>
    Private Sub Button_open_port_Click(sender As System.Object, e As System.EventArgs) Handles Button_open_port.Click
        Try
            If COMconnected Then
                port.Close()
                ' The UI is reset only if Close really left the port shut; otherwise the buttons
                ' stay in the connected state.
                If Not port.IsOpen Then
                    Button_open_port.Text = "Відкрити порт"
                    ComboBox_port.Enabled = True
                    Button_refresh_ports.Enabled = True
                    Label1.Enabled = True
                    Button_start.Enabled = False
                    Button_start_.Enabled = False
                    Button_stop.Enabled = False
                    Button_stop_.Enabled = False
                    Button_stop_state.Enabled = False
                    Button_start_state.Enabled = False
                    COMconnected = False
                    Button_download.Enabled = False
                    Button_upload.Enabled = False
                    RichTextBox1_.Text = ""
                    Label_GSM_level_.Text = ""
                    Label_version.Text = ""
                End If
            Else
                ' An empty port name means Find_Ports found no ports, so no COM_port is built.
                If ComboBox_port.Text = "" Then
                    MsgBox("Необхідно підключити модем поновити список портів або перезапустити додаток")
                    Exit Sub
                End If
                ' A new COM_port is made on each open, and the handler is attached before Open so
                ' no early reply is lost.
                port = New COM_port(ComboBox_port.Text)
                'Показ приходящих данных
                AddHandler port.DataReceived, AddressOf ReadData
                'Открытие порта
                port.Open()
                If port.IsOpen Then
                    Button_open_port.Text = "Закрити порт"
                    ComboBox_port.Enabled = False
                    Button_refresh_ports.Enabled = False
                    Label1.Enabled = False
                    Button_start.Enabled = True
                    Button_start_.Enabled = True
                    Button_stop.Enabled = True
                    Button_stop_.Enabled = True
                    Button_stop_state.Enabled = True
                    Button_start_state.Enabled = True
                    COMconnected = True

                    Mode = 6 'запрос серийного номера изделия
                    port.SendCommand("R")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub 'Button_open_port

    ''' <summary>
    ''' Each Mode block first checks InvokeRequired and, if the call is not on the UI thread,
    ''' re-runs ReadData there through a synchronous Invoke. After Invoke returns, the outer call
    ''' keeps testing the later blocks. The blocks are ordered so that a mode set by an earlier
    ''' block is never one a later block handles, which stops a chunk from being processed twice.
    ''' </summary>
    Private Sub ReadData(ByVal RXBuffer As Byte(), ByVal len As Integer)
        Try
            If Mode = 3 Then
                If Button_download.InvokeRequired Then
                    Dim d As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(d, New Object() {RXBuffer, len})
                Else
                    ' The whole chunk must equal "Ok", "No" or "Er"; any other text is shown as
                    ' received.
                    Dim s As String = System.Text.Encoding.UTF8.GetString(RXBuffer, 0, len)
                    If s = "Ok" Then
                        s = "Налаштування записані успішно"
                        ' The Config buffer is appended to File_Name_load only after the device
                        ' confirms the write with "Ok".
                        Using FS_ As New FileStream(File_Name_load, FileMode.Append)
                            FS_.Write(Config, 0, Config.Length)
                        End Using
                    Else
                        If s = "No" Then
                            s = "ПОМИЛКА КОНТРОЛЬНОІ СУМЫ!!!"
                        Else
                            If s = "Er" Then
                                s = "ПОМИЛКА ЗАПИСУ В ПАМ'ЯТЬ МОДЕМУ!!!"
                            End If
                        End If
                    End If
                    MsgBox(s)
                    ' Mode 5 has no block in ReadData, so after e is sent, further incoming data
                    ' is ignored until another mode is set.
                    Mode = 5
                    port.SendCommand("e")
                    Button_download.Enabled = True
                End If
            End If
            If Mode = 2 Then
                If Button_upload.InvokeRequired Then
                    Dim d As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(d, New Object() {RXBuffer, len})
                Else
                    ' Each chunk is appended to File_Name_load, and progress is its length against
                    ' 8193 bytes: 4096 bytes gives 100*4096/8193 ≈ 49.99, shown as "50%".
                    Using fileStream = New FileStream(File_Name_load, FileMode.Append)
                        fileStream.Write(RXBuffer, 0, len)
                        Button_upload.Text = Math.Round(100 * fileStream.Length / 8193, 0) & "%"
                    End Using

                    ' The file is reopened for reading to test its full length; once it holds at
                    ' least 8193 bytes the transfer is over. The leading Config.Length bytes are
                    ' loaded into Config, Check_config decides which message is shown, and
                    ' show_config runs only on success.
                    Using filestream = File.OpenRead(File_Name_load)
                        If filestream.Length >= 8193 Then
                            Mode = 5
                            port.SendCommand("e")
                            filestream.Read(Config, 0, Config.Length)
                            If Not Check_config() Then
                                MsgBox("ПОМИЛКА КОНТРОЛЬНОЙ СУММЫ!!!")
                            Else
                                MsgBox("Налаштування зчитані успішно")
                                show_config()
                            End If
                            Button_upload.Enabled = True
                            Button_upload.Text = "Зчитати налаштування з модему"
                        End If
                    End Using
                End If
            End If
            If Mode = 4 Then 'Запрос состояния расширительной платы
                If Label_ohrana_state.InvokeRequired Then
                    Dim d As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(d, New Object() {RXBuffer, len})
                Else
                    ' The raw reply is shown as ASCII after the label prefix; no parsing is done.
                    Label_ohrana_state.Text = "Состояние входов: " + System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                End If
            End If
            'порт подключен
            If Mode = 1 Or Mode = 6 Or Mode = 7 Then
                If Label_version.InvokeRequired Then
                    Dim d As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(d, New Object() {RXBuffer, len})
                Else

                    Dim s As String = ""
                    If Mode = 6 Then
                        Button_download.Enabled = True
                        Button_upload.Enabled = True
                        ' A reply such as "HW:" followed by a name keeps only the text after the
                        ' prefix; a reply without the prefix, or one that is only "HW:", becomes
                        ' "_".
                        HW = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                        If Mid(HW, 1, 3) = "HW:" And HW.Length > 3 Then
                            HW = Mid(HW, 4, HW.Length - 3)
                        Else
                            HW = "_"
                        End If
                        'Определение версии железа по номеру платы
                        If HW = "OKO-EX" Then ComboBox_device_type.SelectedIndex = 5
                        If HW = "OKO-BL" Then ComboBox_device_type.SelectedIndex = 4
                        If HW = "OKO-PRO-X" Then ComboBox_device_type.SelectedIndex = 3
                        If HW = "OKO-7S" Then ComboBox_device_type.SelectedIndex = 2
                        If HW = "OKO-U2" Then ComboBox_device_type.SelectedIndex = 1
                        If HW = "OKO-PRO" Then ComboBox_device_type.SelectedIndex = 0
                        ' With no valid prefix, R is sent again in Mode 6, so identification
                        ' repeats until a proper HW reply comes.
                        If HW = "_" Then
                            Mode = 6
                            port.SendCommand("R")
                        Else
                            Label_version.Text = "HW: " + HW
                            Mode = 7
                            port.SendCommand("I")
                        End If
                    Else
                        If Mode = 7 Then
                            Button_download.Enabled = True
                            Button_upload.Enabled = True
                            IMEI = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                            ' The IMEI is taken after the 5-character prefix; unlike the HW and SW
                            ' steps, a bad reply does not repeat the request but is stored as "_"
                            ' and the chain goes on.
                            If Mid(IMEI, 1, 5) = "IMEI:" And IMEI.Length > 5 Then
                                IMEI = Mid(IMEI, 6, IMEI.Length - 5)
                                TextBox_imei.Text = IMEI
                            Else
                                IMEI = "_"
                            End If
                            Label_version.Text = Label_version.Text + ", IMEI: " + IMEI
                            Mode = 1
                            port.SendCommand("h")
                        Else
                            If Mode = 1 Then
                                Button_download.Enabled = True
                                Button_upload.Enabled = True
                                SW = System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                                If Mid(SW, 1, 3) = "SW:" And SW.Length > 3 Then
                                    SW = Mid(SW, 4, SW.Length - 3)
                                Else
                                    SW = "_"
                                End If
                                ' A missing SW prefix repeats h in Mode 1; a valid reply adds the
                                ' version to the label and ends the chain with e in Mode 5.
                                If SW = "_" Then
                                    Mode = 1
                                    port.SendCommand("h")
                                Else
                                    Label_version.Text = Label_version.Text + ", SW: " + SW
                                    Mode = 5
                                    port.SendCommand("e")
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Monitoring mode: raw bytes go to the log file first, then the decoded text goes to
            ' Monitoring_oko and to both text boxes.
            If Mode = 0 Then 'Запуск мониторинга
                If RichTextBox1.InvokeRequired Then
                    Dim d As New ReadDataCallback(AddressOf ReadData)
                    Me.Invoke(d, New Object() {RXBuffer, len})
                Else
                    Using fileStream = New FileStream(File_Name_log, FileMode.Append)
                        fileStream.Write(RXBuffer, 0, len)
                    End Using
                    Monitoring_oko(System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len))
                    RichTextBox1.Text = RichTextBox1.Text & System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                    RichTextBox1_.Text = RichTextBox1_.Text & System.Text.Encoding.ASCII.GetString(RXBuffer, 0, len)
                    ' Once the first box grows past APN_ADDRESS_START characters, both boxes are
                    ' cut to their text from character 3800 onward (Mid is 1-based, so the first
                    ' 3799 characters are dropped).
                    If RichTextBox1.Text.Length > APN_ADDRESS_START Then
                        RichTextBox1.Text = Mid(RichTextBox1.Text, 3800)
                        RichTextBox1_.Text = Mid(RichTextBox1_.Text, 3800)
                        ' The length guard keeps the indexes valid for chunks under two bytes; a
                        ' timestamp line is appended only when the chunk ends with byte 13
                        ' followed by a byte equal to devision.
                        If len >= 2 AndAlso ((RXBuffer(len - 2) = 13) And (RXBuffer(len - 1) = devision)) Then
                            Dim d As Date = Date.Now
                            Dim each_year_info = vbCrLf & "Configurator_date: " & d & END_OF_LINE
                            Dim buf(each_year_info.Length) As Byte
                            RichTextBox1.Text = RichTextBox1.Text + each_year_info
                            RichTextBox1_.Text = RichTextBox1_.Text + each_year_info
                            ' The timestamp goes to the same log as text through a StreamWriter
                            ' that appends, after the raw bytes already written above.
                            Using writer As New StreamWriter(File_Name_log, True, System.Text.Encoding.UTF8)
                                writer.Write(each_year_info)
                            End Using
                        End If
                    End If
                    ' The caret is moved to the end of each box and scrolled to, so the newest
                    ' data stays in view.
                    RichTextBox1.SelectionStart = RichTextBox1.Text.Length
                    RichTextBox1.Select()
                    RichTextBox1.ScrollToCaret()
                    RichTextBox1_.SelectionStart = RichTextBox1_.Text.Length
                    RichTextBox1_.Select()
                    RichTextBox1_.ScrollToCaret()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub 'ReadData
#End Region 'COM port

    ''' <summary>
    ''' Reads a hex field of 8 characters: the first byte holds flags and the next three bytes hold
    ''' the magnitude. For "FFFFFFFF", or when parsing fails, no Return runs and the function gives
    ''' Nothing.
    ''' </summary>
    Private Function Calc_weight(ByVal data As String) As String
        Dim s As String = ""
        Try
            If data.Equals("FFFFFFFF") = False Then
                Dim ibyte As String = ""
                Dim ibut As Integer
                ibut = CInt("&H" & Mid(data, 1, 2)) 'number of byte
                ' Builds the flag byte's binary digits, most significant first; the padding lines
                ' below bring it to exactly 8 characters so the Mid positions line up.
                While ibut > 0
                    ibyte = (ibut Mod 2).ToString & ibyte
                    ibut = ibut \ 2
                End While
                If ibyte.Length = 7 Then ibyte = "0" & ibyte
                If ibyte.Length = 6 Then ibyte = "00" & ibyte
                If ibyte.Length = 5 Then ibyte = "000" & ibyte
                If ibyte.Length = 4 Then ibyte = "0000" & ibyte
                If ibyte.Length = 3 Then ibyte = "00000" & ibyte
                If ibyte.Length = 2 Then ibyte = "000000" & ibyte
                If ibyte.Length = 1 Then ibyte = "0000000" & ibyte
                Dim divider As Integer = 100 'кг 
                ' Bits 6-7 pick the divider, bits 4-5 the unit label and bit 8 the sign. Example
                ' "050003E8": 0x05 is "00000101", so bits 6-7 are "10" (divider 1), bits 4-5 are
                ' "00" (кг) and bit 8 is "1"; 0x0003E8 is 1000, so the result is "-1000 кг".
                If Mid(ibyte, 6, 2).Equals("00") = True Then divider = 100
                If Mid(ibyte, 6, 2).Equals("01") = True Then divider = devision
                If Mid(ibyte, 6, 2).Equals("10") = True Then divider = 1
                If Mid(ibyte, 6, 2).Equals("11") = True Then divider = 100
                Dim per As String = "кг"
                If Mid(ibyte, 4, 2).Equals("00") = True Then per = "кг"
                If Mid(ibyte, 4, 2).Equals("01") = True Then per = "ц"
                If Mid(ibyte, 4, 2).Equals("10") = True Then per = "т"
                If Mid(ibyte, 4, 2).Equals("11") = True Then per = "г"
                Dim w As Double
                w = CInt("&H" & Mid(data, 3, 6)) / divider
                If Mid(ibyte, 8, 1).Equals("1") = True Then w = -w
                Return w.ToString + " " + per
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Reads one signed hex byte: "19" (25) gives "+25 C" and "F6" (246) gives "-10 C", as 256-246.
    ''' The input "80" returns the empty s.
    ''' </summary>
    Private Function Calc_T(ByVal data As String) As String
        Dim s As String = ""
        Try
            If data.Equals("80") = False Then
                Dim t As Integer
                t = CInt("&H" & data)
                If t < &H80 Then Return "+" + t.ToString + " C"
                Return "-" + (256 - t).ToString + " C"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return s
    End Function

    ''' <summary>
    ''' Turns data, converted implicitly to Integer, into binary padded on the left to min_len: "5"
    ''' with 4 gives "0101", and 0 gives all zeros. When the conversion fails, the function returns
    ''' Nothing.
    ''' </summary>
    Private Function to_bin(ByVal data As String, min_len As Integer) As String
        Try
            Dim ibyte As String = ""
            Dim ibut As Integer
            ibut = data 'number of byte
            While ibut > 0
                ibyte = (ibut Mod 2).ToString & ibyte
                ibut = ibut \ 2
            End While
            While ibyte.Length < min_len
                ibyte = "0" & ibyte
            End While
            Return ibyte
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Closes the port if it is open and then ends the whole application with End; a close error is
    ''' ignored so the exit still happens.
    ''' </summary>
    Private Sub Button_exit_Click(sender As System.Object, e As System.EventArgs)
        Try
            If port.IsOpen Then port.Close()
        Catch ex As Exception

        End Try
        End
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the system's port names and selects the first one. With no ports the
    ''' box stays empty, and Button_open_port_Click checks for that.
    ''' </summary>
    Private Sub Find_Ports()
        Try
            ComboBox_port.Items.Clear()
            Dim a As New System.IO.Ports.SerialPort
            For Each s As String In System.IO.Ports.SerialPort.GetPortNames
                ComboBox_port.Items.Add(s)
                ComboBox_port.SelectedIndex = 0
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts monitoring: it names a new log file, sets Mode 0 so ReadData logs everything, sends
    ''' d, and swaps which start and stop buttons are enabled.
    ''' </summary>
    Private Sub Button_start_Click(sender As System.Object, e As System.EventArgs) Handles Button_start.Click
        Try
            Dim d As Date = Date.Now
            ' Date separators, spaces and slashes become "-" so the timestamp is a valid file
            ' name; two starts in the same second therefore share one file.
            Dim FileName As String = Replace(d, ":", "-") 'ОДНА секунда
            FileName = Replace(FileName, " ", "-")
            FileName = Replace(FileName, ".", "-")
            FileName = Replace(FileName, "\", "-")
            FileName = Replace(FileName, "/", "-")
            ' HW, IMEI and SW come from the identification chain, with dots turned into "_"; if
            ' identification has not run, the values from before it are used.
            File_Name_log = Label_path.Text + "\log\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_log_" + FileName + ".txt"
            Mode = 0
            port.SendCommand("d")
            Button_start.Enabled = False
            Button_start_.Enabled = False
            Button_start_state.Enabled = False
            Button_stop.Enabled = True
            Button_stop_.Enabled = True
            Button_stop_state.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Setting Mode 5 before sending e makes ReadData ignore any bytes still arriving after
    ''' monitoring stops.
    ''' </summary>
    Private Sub Button_stop_Click(sender As System.Object, e As System.EventArgs) Handles Button_stop.Click
        Try
            Mode = 5
            port.SendCommand("e")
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

    ''' <summary>
    ''' Runs the same steps as Button_start_Click: a new log file, then Mode 0 and d, so the
    ''' device's output is logged the same way.
    ''' </summary>
    Private Sub Button_get_state_Click(sender As Object, e As EventArgs) Handles Button_start_state.Click
        Try
            Dim d As Date = Date.Now
            Dim FileName As String = Replace(d, ":", "-") 'ОДНА секунда
            FileName = Replace(FileName, " ", "-")
            FileName = Replace(FileName, ".", "-")
            FileName = Replace(FileName, "\", "-")
            FileName = Replace(FileName, "/", "-")
            File_Name_log = Label_path.Text + "\log\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_log_" + FileName + ".txt"
            Mode = 0
            port.SendCommand("d")
            Button_start.Enabled = False
            Button_start_.Enabled = False
            Button_start_state.Enabled = False
            Button_stop.Enabled = True
            Button_stop_.Enabled = True
            Button_stop_state.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gray nodes are treated as disabled: selecting them is cancelled.
    ''' </summary>
    Private Sub TreeView_Config_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView_Config.BeforeSelect
        If Color.Gray = e.Node.ForeColor Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Expanding a gray node is also cancelled, so its child nodes stay hidden.
    ''' </summary>
    Private Sub TreeView_Config_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView_Config.BeforeExpand
        If Color.Gray = e.Node.ForeColor Then
            e.Cancel = True
        End If
    End Sub

End Class 'Form_main
