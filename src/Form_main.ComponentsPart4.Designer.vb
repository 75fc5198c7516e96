Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'Label_termo_code
        '
        Me.Label_termo_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_code.Name = "Label_termo_code"
        Me.Label_termo_code.Size = New System.Drawing.Size(163, 16)
        Me.Label_termo_code.TabIndex = Me.PIN_CODE_W2
        Me.Label_termo_code.Text = "Код адресного датчика:"
        '
        'TextBox_termo_name
        '
        Me.TextBox_termo_name.Location = New System.Drawing.Point(Me.OWNER8_PHONE_W1, Me.DS1820_1_MIN_MAX_W)
        Me.TextBox_termo_name.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_termo_name.Name = "TextBox_termo_name"
        Me.TextBox_termo_name.Size = New System.Drawing.Size(301, 22)
        Me.TextBox_termo_name.TabIndex = Me.PIN_CODE_W1
        '
        'Label_termo_name
        '
        Me.Label_termo_name.AutoSize = true
        Me.Label_termo_name.Location = New System.Drawing.Point(53, 73)
        Me.Label_termo_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_name.Name = "Label_termo_name"
        Me.Label_termo_name.Size = New System.Drawing.Size(293, 16)
        Me.Label_termo_name.TabIndex = Me.OWNER8_PHONE_W8
        Me.Label_termo_name.Text = "Названия термодатчика в sms-оповещении"
        '
        'CheckBox_termo_gr8
        '
        Me.CheckBox_termo_gr8.AutoSize = true
        Me.CheckBox_termo_gr8.Location = New System.Drawing.Point(412, 150)
        Me.CheckBox_termo_gr8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr8.Name = "CheckBox_termo_gr8"
        Me.CheckBox_termo_gr8.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr8.TabIndex = Me.OWNER8_PHONE_W7
        Me.CheckBox_termo_gr8.Text = "8"
        Me.CheckBox_termo_gr8.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr7
        '
        Me.CheckBox_termo_gr7.AutoSize = true
        Me.CheckBox_termo_gr7.Location = New System.Drawing.Point(361, 150)
        Me.CheckBox_termo_gr7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr7.Name = "CheckBox_termo_gr7"
        Me.CheckBox_termo_gr7.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr7.TabIndex = Me.OWNER8_PHONE_W6
        Me.CheckBox_termo_gr7.Text = "7"
        Me.CheckBox_termo_gr7.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr6
        '
        Me.CheckBox_termo_gr6.AutoSize = true
        Me.CheckBox_termo_gr6.Location = New System.Drawing.Point(311, 150)
        Me.CheckBox_termo_gr6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr6.Name = "CheckBox_termo_gr6"
        Me.CheckBox_termo_gr6.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr6.TabIndex = Me.OWNER8_PHONE_W5
        Me.CheckBox_termo_gr6.Text = "6"
        Me.CheckBox_termo_gr6.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr5
        '
        Me.CheckBox_termo_gr5.AutoSize = true
        Me.CheckBox_termo_gr5.Location = New System.Drawing.Point(260, 150)
        Me.CheckBox_termo_gr5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr5.Name = "CheckBox_termo_gr5"
        Me.CheckBox_termo_gr5.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr5.TabIndex = Me.OWNER8_PHONE_W4
        Me.CheckBox_termo_gr5.Text = "5"
        Me.CheckBox_termo_gr5.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr4
        '
        Me.CheckBox_termo_gr4.AutoSize = true
        Me.CheckBox_termo_gr4.Location = New System.Drawing.Point(209, 150)
        Me.CheckBox_termo_gr4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr4.Name = "CheckBox_termo_gr4"
        Me.CheckBox_termo_gr4.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr4.TabIndex = Me.OWNER8_PHONE_W3
        Me.CheckBox_termo_gr4.Text = "4"
        Me.CheckBox_termo_gr4.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr3
        '
        Me.CheckBox_termo_gr3.AutoSize = true
        Me.CheckBox_termo_gr3.Location = New System.Drawing.Point(159, 150)
        Me.CheckBox_termo_gr3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr3.Name = "CheckBox_termo_gr3"
        Me.CheckBox_termo_gr3.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr3.TabIndex = Me.OWNER8_PHONE_W2
        Me.CheckBox_termo_gr3.Text = "3"
        Me.CheckBox_termo_gr3.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr2
        '
        Me.CheckBox_termo_gr2.AutoSize = true
        Me.CheckBox_termo_gr2.Location = New System.Drawing.Point(108, 150)
        Me.CheckBox_termo_gr2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr2.Name = "CheckBox_termo_gr2"
        Me.CheckBox_termo_gr2.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr2.TabIndex = Me.OWNER8_PHONE_W1
        Me.CheckBox_termo_gr2.Text = "2"
        Me.CheckBox_termo_gr2.UseVisualStyleBackColor = true
        '
        'CheckBox_termo_gr1
        '
        Me.CheckBox_termo_gr1.AutoSize = true
        Me.CheckBox_termo_gr1.Location = New System.Drawing.Point(Me.OWNER8_PHONE_W1, 150)
        Me.CheckBox_termo_gr1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_termo_gr1.Name = "CheckBox_termo_gr1"
        Me.CheckBox_termo_gr1.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_termo_gr1.TabIndex = 56
        Me.CheckBox_termo_gr1.Text = "1"
        Me.CheckBox_termo_gr1.UseVisualStyleBackColor = true
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(53, Me.DS1820_8_W3)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(Me.IN_5_6_GROUP_W, 16)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Принадлежность к охранным группам"
        '
        'Label_DS1820
        '
        Me.Label_DS1820.AutoSize = true
        Me.Label_DS1820.Location = New System.Drawing.Point(76, 0)
        Me.Label_DS1820.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DS1820.Name = "Label_DS1820"
        Me.Label_DS1820.Size = New System.Drawing.Size(47, 16)
        Me.Label_DS1820.TabIndex = 0
        Me.Label_DS1820.Text = "термо"
        '
        'TabPage_GPRS
        '
        Me.TabPage_GPRS.Controls.Add(Me.GroupBox_wifi)
        Me.TabPage_GPRS.Controls.Add(Me.GroupBox_clock)
        Me.TabPage_GPRS.Controls.Add(Me.LinkLabel_tcp_server_oko)
        Me.TabPage_GPRS.Controls.Add(Me.Label_ID)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_ID)
        Me.TabPage_GPRS.Controls.Add(Me.Label_port2)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Port2)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Server2)
        Me.TabPage_GPRS.Controls.Add(Me.Label_server2)
        Me.TabPage_GPRS.Controls.Add(Me.Label_protocol)
        Me.TabPage_GPRS.Controls.Add(Me.ComboBox_protocol)
        Me.TabPage_GPRS.Controls.Add(Me.TextBox_Port1)
        Me.TabPage_GPRS.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_GPRS.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_GPRS.Name = "TabPage_GPRS"
        Me.TabPage_GPRS.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_GPRS.TabIndex = 6
        Me.TabPage_GPRS.UseVisualStyleBackColor = true
        '
        'GroupBox_wifi
        '
        Me.GroupBox_wifi.Controls.Add(Me.Label_wifi_password)
        Me.GroupBox_wifi.Controls.Add(Me.TextBox_SSID)
        Me.GroupBox_wifi.Controls.Add(Me.Label_wifi_ssid)
        Me.GroupBox_wifi.Controls.Add(Me.TextBox_wifi_password)
        Me.GroupBox_wifi.Location = New System.Drawing.Point(Me.OWNER8_PHONE_W1, 350)
        Me.GroupBox_wifi.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_wifi.Name = "GroupBox_wifi"
        Me.GroupBox_wifi.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_wifi.Size = New System.Drawing.Size(737, 108)
        Me.GroupBox_wifi.TabIndex = 143
        Me.GroupBox_wifi.TabStop = false
        Me.GroupBox_wifi.Text = "настройки WI-FI"
        '
        'Label_wifi_password
        '
        Me.Label_wifi_password.AutoSize = true
        Me.Label_wifi_password.Location = New System.Drawing.Point(8, Me.PIN_CODE_W1)
        Me.Label_wifi_password.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_wifi_password.Name = "Label_wifi_password"
        Me.Label_wifi_password.Size = New System.Drawing.Size(Me.DS1820_1_MIN_MAX_W, 16)
        Me.Label_wifi_password.TabIndex = 140
        Me.Label_wifi_password.Text = "Пароль сети:"
        '
        'TextBox_SSID
        '
        Me.TextBox_SSID.Location = New System.Drawing.Point(Me.DS1820_5_6_GROUP_W, 27)
        Me.TextBox_SSID.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_SSID.Name = "TextBox_SSID"
        Me.TextBox_SSID.Size = New System.Drawing.Size(215, 22)
        Me.TextBox_SSID.TabIndex = 137
        '
        'Label_wifi_ssid
        '
        Me.Label_wifi_ssid.AutoSize = true
        Me.Label_wifi_ssid.Location = New System.Drawing.Point(8, 31)
        Me.Label_wifi_ssid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_wifi_ssid.Name = "Label_wifi_ssid"
        Me.Label_wifi_ssid.Size = New System.Drawing.Size(151, 16)
        Me.Label_wifi_ssid.TabIndex = 139
        Me.Label_wifi_ssid.Text = "Название сети (SSID):"
        '
        'TextBox_wifi_password
        '
        Me.TextBox_wifi_password.Location = New System.Drawing.Point(115, Me.OWNER8_PHONE_W6)
        Me.TextBox_wifi_password.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_wifi_password.Name = "TextBox_wifi_password"
        Me.TextBox_wifi_password.Size = New System.Drawing.Size(276, 22)
        Me.TextBox_wifi_password.TabIndex = 138
        '
        'GroupBox_clock
        '
        Me.GroupBox_clock.Controls.Add(Me.CheckBox_time_sync)
        Me.GroupBox_clock.Controls.Add(Me.CheckBox_timezone_summer)
        Me.GroupBox_clock.Controls.Add(Me.Label_timezone)
        Me.GroupBox_clock.Controls.Add(Me.ComboBox_timezone)
        Me.GroupBox_clock.Location = New System.Drawing.Point(Me.OWNER8_PHONE_W1, 479)
        Me.GroupBox_clock.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_clock.Name = "GroupBox_clock"
        Me.GroupBox_clock.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_clock.Size = New System.Drawing.Size(737, 124)
        Me.GroupBox_clock.TabIndex = 141
        Me.GroupBox_clock.TabStop = false
        Me.GroupBox_clock.Text = "Внутренние часы прибора"
        '
        'CheckBox_time_sync
        '
        Me.CheckBox_time_sync.AutoSize = true
        Me.CheckBox_time_sync.Location = New System.Drawing.Point(8, 23)
        Me.CheckBox_time_sync.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_time_sync.Name = "CheckBox_time_sync"
        Me.CheckBox_time_sync.Size = New System.Drawing.Size(535, 20)
        Me.CheckBox_time_sync.TabIndex = 137
        Me.CheckBox_time_sync.Text = "синхронизация внутренних часов прибора с NTP-сервером (через интернет)"
        Me.CheckBox_time_sync.UseVisualStyleBackColor = true
        '
        'CheckBox_timezone_summer
        '
        Me.CheckBox_timezone_summer.AutoSize = true
        Me.CheckBox_timezone_summer.Location = New System.Drawing.Point(8, Me.RADIO_LOOP)
        Me.CheckBox_timezone_summer.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_timezone_summer.Name = "CheckBox_timezone_summer"
        Me.CheckBox_timezone_summer.Size = New System.Drawing.Size(360, 20)
        Me.CheckBox_timezone_summer.TabIndex = 140
        Me.CheckBox_timezone_summer.Text = "автоматический переход на летнее/зимнее время"
        Me.CheckBox_timezone_summer.UseVisualStyleBackColor = true
        '
        'Label_timezone
        '
        Me.Label_timezone.AutoSize = true
        Me.Label_timezone.Location = New System.Drawing.Point(8, Me.OWNER8_PHONE_W3)
        Me.Label_timezone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_timezone.Name = "Label_timezone"
        Me.Label_timezone.Size = New System.Drawing.Size(Me.DS1820_8_MIN_MAX_W, 16)
        Me.Label_timezone.TabIndex = 139
        Me.Label_timezone.Text = "Часовой пояс:"
        '
        'ComboBox_timezone
        '
        Me.ComboBox_timezone.FormattingEnabled = true
        Me.ComboBox_timezone.Items.AddRange(New Object() {"GMT+12ч", "GMT+11ч", "GMT+10ч", "GMT+09ч", "GMT+08ч", "GMT+07ч", "GMT+06ч", "GMT+05ч", "GMT+04ч", "GMT+03ч", "GMT+02ч", "GMT+01ч", "GMT+00ч", "GMT-01ч", "GMT-02ч", "GMT-03ч", "GMT-04ч", "GMT-05ч", "GMT-06ч", "GMT-07ч", "GMT-08ч", "GMT-09ч", "GMT-10ч", "GMT-11ч", "GMT-12ч"})
        Me.ComboBox_timezone.Location = New System.Drawing.Point(124, 55)
        Me.ComboBox_timezone.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_timezone.Name = "ComboBox_timezone"
        Me.ComboBox_timezone.Size = New System.Drawing.Size(109, 24)
        Me.ComboBox_timezone.TabIndex = 138
        '
        'LinkLabel_tcp_server_oko
        '
        Me.LinkLabel_tcp_server_oko.AutoSize = true
        Me.LinkLabel_tcp_server_oko.Location = New System.Drawing.Point(720, 11)
        Me.LinkLabel_tcp_server_oko.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel_tcp_server_oko.Name = "LinkLabel_tcp_server_oko"
        Me.LinkLabel_tcp_server_oko.Size = New System.Drawing.Size(116, 16)
        Me.LinkLabel_tcp_server_oko.TabIndex = 132
        Me.LinkLabel_tcp_server_oko.TabStop = true
        Me.LinkLabel_tcp_server_oko.Text = "TCP-сервер ОКО"
        '
        'Label_ID
        '
        Me.Label_ID.AutoSize = true
        Me.Label_ID.Location = New System.Drawing.Point(385, 203)
        Me.Label_ID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ID.Name = "Label_ID"
        Me.Label_ID.Size = New System.Drawing.Size(23, 16)
        Me.Label_ID.TabIndex = Me.DS1820_8_W4
        Me.Label_ID.Text = "ID:"
        '
        'TextBox_ID
        '
        Me.TextBox_ID.Location = New System.Drawing.Point(421, 199)
        Me.TextBox_ID.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_ID.Name = "TextBox_ID"
        Me.TextBox_ID.Size = New System.Drawing.Size(72, 22)
        Me.TextBox_ID.TabIndex = Me.DS1820_8_W3
        '
        'Label_port2
        '
        Me.Label_port2.AutoSize = true
        Me.Label_port2.Location = New System.Drawing.Point(400, 143)
        Me.Label_port2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_port2.Name = "Label_port2"
        Me.Label_port2.Size = New System.Drawing.Size(50, 16)
        Me.Label_port2.TabIndex = 83
        Me.Label_port2.Text = "Порт 2"
        '
        'TextBox_Port2
        '
        Me.TextBox_Port2.Location = New System.Drawing.Point(392, 162)
        Me.TextBox_Port2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Port2.Name = "TextBox_Port2"
        Me.TextBox_Port2.Size = New System.Drawing.Size(Me.DS1820_1_W2, 22)
        Me.TextBox_Port2.TabIndex = 82
        '
        'TextBox_Server2
        '
        Me.TextBox_Server2.Location = New System.Drawing.Point(Me.OWNER8_PHONE_W4, 162)
        Me.TextBox_Server2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Server2.Name = "TextBox_Server2"
        Me.TextBox_Server2.Size = New System.Drawing.Size(303, 22)
        Me.TextBox_Server2.TabIndex = 81
        '
        'Label_server2
        '
        Me.Label_server2.AutoSize = true
        Me.Label_server2.Location = New System.Drawing.Point(56, 143)
        Me.Label_server2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_server2.Name = "Label_server2"
        Me.Label_server2.Size = New System.Drawing.Size(293, 16)
        Me.Label_server2.TabIndex = 80
        Me.Label_server2.Text = "Второй IP-адрес или доменное имя сервера"
        '
        'Label_protocol
        '
        Me.Label_protocol.AutoSize = true
        Me.Label_protocol.Location = New System.Drawing.Point(56, 203)
        Me.Label_protocol.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_protocol.Name = "Label_protocol"
        Me.Label_protocol.Size = New System.Drawing.Size(141, 16)
        Me.Label_protocol.TabIndex = 79
        Me.Label_protocol.Text = "Протокол передачи:"
        '
        'ComboBox_protocol
        '
        Me.ComboBox_protocol.FormattingEnabled = true
        Me.ComboBox_protocol.Items.AddRange(New Object() {"HTTP OKO", "TCP OKO", "TCP SurGard", "TCP internet Лунь-7Т", "UDP VPN Лунь-7Т"})
        Me.ComboBox_protocol.Location = New System.Drawing.Point(209, 199)
        Me.ComboBox_protocol.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_protocol.Name = "ComboBox_protocol"
        Me.ComboBox_protocol.Size = New System.Drawing.Size(167, 24)
        Me.ComboBox_protocol.TabIndex = 78
        '
        'TextBox_Port1
        '
        Me.TextBox_Port1.Location = New System.Drawing.Point(392, 105)
        Me.TextBox_Port1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Port1.Name = "TextBox_Port1"
        Me.TextBox_Port1.Size = New System.Drawing.Size(Me.DS1820_1_W2, 22)
        Me.TextBox_Port1.TabIndex = 76
        '
        'TabPage_start
        '
        Me.TabPage_start.Controls.Add(Me.Label3)
        Me.TabPage_start.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_start.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_start.Name = "TabPage_start"
        Me.TabPage_start.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_start.TabIndex = 7
        Me.TabPage_start.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(76, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Выберите элемент для настроек"
        '
        'TabPage_common
        '
        Me.TabPage_common.Controls.Add(Me.Label_counters_timeout_len)
        Me.TabPage_common.Controls.Add(Me.TextBox_counters_timeout_len)
        Me.TabPage_common.Controls.Add(Me.GroupBox_sirena)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_silent)
        Me.TabPage_common.Controls.Add(Me.GroupBox_kbm)
        Me.TabPage_common.Controls.Add(Me.GroupBox_1w1)
        Me.TabPage_common.Controls.Add(Me.Label_oko_kb_code)
        Me.TabPage_common.Controls.Add(Me.TextBox_oko_kb_code)
        Me.TabPage_common.Controls.Add(Me.CheckBox_block_arm)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_wireless_control)
        Me.TabPage_common.Controls.Add(Me.TextBox_force_code)
        Me.TabPage_common.Controls.Add(Me.Label_force_code)
        Me.TabPage_common.Controls.Add(Me.Label_balance_ussd)
        Me.TabPage_common.Controls.Add(Me.Label_balance_level)
        Me.TabPage_common.Controls.Add(Me.CheckBox_dtmf_not_owner_denied)
        Me.TabPage_common.Controls.Add(Me.CheckBox_sms_not_owner_denied)
        Me.TabPage_common.Controls.Add(Me.TextBox_balance_ussd)
        Me.TabPage_common.Controls.Add(Me.TextBox_balance_level)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr8)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr7)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr6)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr5)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr4)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr3)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr2)
        Me.TabPage_common.Controls.Add(Me.CheckBox_armed_gr1)
        Me.TabPage_common.Controls.Add(Me.Label_armed_gr)
        Me.TabPage_common.Controls.Add(Me.CheckBox_clear_buffer)
        Me.TabPage_common.Controls.Add(Me.CheckBox_arm_wire_control)
        Me.TabPage_common.Controls.Add(Me.TextBox_code)
        Me.TabPage_common.Controls.Add(Me.Label_code)
        Me.TabPage_common.Controls.Add(Me.Label2)
        Me.TabPage_common.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_common.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_common.Name = "TabPage_common"
        Me.TabPage_common.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_common.TabIndex = 8
        Me.TabPage_common.UseVisualStyleBackColor = true
        '
        'Label_counters_timeout_len
        '
        Me.Label_counters_timeout_len.AutoSize = true
        Me.Label_counters_timeout_len.Location = New System.Drawing.Point(45, 603)
        Me.Label_counters_timeout_len.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_counters_timeout_len.Name = "Label_counters_timeout_len"
        Me.Label_counters_timeout_len.Size = New System.Drawing.Size(533, 16)
        Me.Label_counters_timeout_len.TabIndex = Me.COUNTER_PORT_W3
        Me.Label_counters_timeout_len.Text = "Длительнось  таймаута отправки данных на сервер о изменении импульсов ( с ):"
        '
        'TextBox_counters_timeout_len
        '
        Me.TextBox_counters_timeout_len.Location = New System.Drawing.Point(616, 599)
        Me.TextBox_counters_timeout_len.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_counters_timeout_len.Name = "TextBox_counters_timeout_len"
        Me.TextBox_counters_timeout_len.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_counters_timeout_len.TabIndex = Me.COUNTER_UART_W
        '
        'GroupBox_sirena
        '
        Me.GroupBox_sirena.Controls.Add(Me.Label_jumming_beep)
        Me.GroupBox_sirena.Controls.Add(Me.Label_sirena_len)
        Me.GroupBox_sirena.Controls.Add(Me.TextBox_Sirena_Len)
        Me.GroupBox_sirena.Controls.Add(Me.TextBox_jumming_beep)
        Me.GroupBox_sirena.Location = New System.Drawing.Point(Me.T_MAX, 271)
        Me.GroupBox_sirena.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_sirena.Name = "GroupBox_sirena"
        Me.GroupBox_sirena.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_sirena.Size = New System.Drawing.Size(700, 73)
        Me.GroupBox_sirena.TabIndex = Me.COUNTER_PORT_W2
        Me.GroupBox_sirena.TabStop = false
        '
        'Label_jumming_beep
        '
        Me.Label_jumming_beep.AutoSize = true
        Me.Label_jumming_beep.Location = New System.Drawing.Point(5, 44)
        Me.Label_jumming_beep.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_jumming_beep.Name = "Label_jumming_beep"
        Me.Label_jumming_beep.Size = New System.Drawing.Size(507, 16)
        Me.Label_jumming_beep.TabIndex = 104
        Me.Label_jumming_beep.Text = "Количество коротких сигналов Сирены при попытке глушения GSM-сигнала:"
        '
        'Label_sirena_len
        '
        Me.Label_sirena_len.AutoSize = true
        Me.Label_sirena_len.Location = New System.Drawing.Point(5, 20)
        Me.Label_sirena_len.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_sirena_len.Name = "Label_sirena_len"
        Me.Label_sirena_len.Size = New System.Drawing.Size(316, 16)
        Me.Label_sirena_len.TabIndex = 96
        Me.Label_sirena_len.Text = "Длительность тревожного сигнала Сирены ( с ):"
        '
        'TextBox_Sirena_Len
        '
        Me.TextBox_Sirena_Len.Location = New System.Drawing.Point(351, 16)
        Me.TextBox_Sirena_Len.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Sirena_Len.Name = "TextBox_Sirena_Len"
        Me.TextBox_Sirena_Len.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_Sirena_Len.TabIndex = 97
        '
        'TextBox_jumming_beep
        '
        Me.TextBox_jumming_beep.Location = New System.Drawing.Point(545, 41)
        Me.TextBox_jumming_beep.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_jumming_beep.Name = "TextBox_jumming_beep"
        Me.TextBox_jumming_beep.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_jumming_beep.TabIndex = 105
        '
        'CheckBox_arm_silent
        '
        Me.CheckBox_arm_silent.AutoSize = true
        Me.CheckBox_arm_silent.Location = New System.Drawing.Point(49, 345)
        Me.CheckBox_arm_silent.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_arm_silent.Name = "CheckBox_arm_silent"
        Me.CheckBox_arm_silent.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox_arm_silent.TabIndex = Me.IBUTTON_LOOP
        Me.CheckBox_arm_silent.Text = "пост/снятие охраны без сигналов сирены"
        Me.CheckBox_arm_silent.UseVisualStyleBackColor = true
        '
        'GroupBox_kbm
        '
        Me.GroupBox_kbm.Controls.Add(Me.Label_KB_group)
        Me.GroupBox_kbm.Controls.Add(Me.ComboBox_485_arm_delay)
        Me.GroupBox_kbm.Controls.Add(Me.Label_485_arm_delay)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group1)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group2)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group3)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group4)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group5)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group8)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group6)
        Me.GroupBox_kbm.Controls.Add(Me.CheckBox_KB_group7)
        Me.GroupBox_kbm.Location = New System.Drawing.Point(Me.T_MAX, Me.RADIO_3_4_GROUP_W)
        Me.GroupBox_kbm.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_kbm.Name = "GroupBox_kbm"
        Me.GroupBox_kbm.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_kbm.Size = New System.Drawing.Size(700, 80)
        Me.GroupBox_kbm.TabIndex = 132
        Me.GroupBox_kbm.TabStop = false
        '
        'Label_KB_group
        '
        Me.Label_KB_group.AutoSize = true
        Me.Label_KB_group.Location = New System.Drawing.Point(8, 53)
        Me.Label_KB_group.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_KB_group.Name = "Label_KB_group"
        Me.Label_KB_group.Size = New System.Drawing.Size(215, 16)
        Me.Label_KB_group.TabIndex = 106
        Me.Label_KB_group.Text = "Доступ к Группам для ОКО-КВМ:"
        '
        'ComboBox_485_arm_delay
        '
        Me.ComboBox_485_arm_delay.FormattingEnabled = true
        Me.ComboBox_485_arm_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_485_arm_delay.Location = New System.Drawing.Point(405, 20)
        Me.ComboBox_485_arm_delay.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_485_arm_delay.Name = "ComboBox_485_arm_delay"
        Me.ComboBox_485_arm_delay.Size = New System.Drawing.Size(73, 24)
        Me.ComboBox_485_arm_delay.TabIndex = 94
        '
        'Label_485_arm_delay
        '
        Me.Label_485_arm_delay.AutoSize = true
        Me.Label_485_arm_delay.Location = New System.Drawing.Point(7, 23)
        Me.Label_485_arm_delay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_485_arm_delay.Name = "Label_485_arm_delay"
        Me.Label_485_arm_delay.Size = New System.Drawing.Size(371, 16)
        Me.Label_485_arm_delay.TabIndex = 95
        Me.Label_485_arm_delay.Text = "Задержка постановки на охрану клавиатуры ОКО-КВМ: "
        '
        'CheckBox_KB_group1
        '
        Me.CheckBox_KB_group1.AutoSize = true
        Me.CheckBox_KB_group1.Location = New System.Drawing.Point(263, 52)
        Me.CheckBox_KB_group1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group1.Name = "CheckBox_KB_group1"
        Me.CheckBox_KB_group1.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group1.TabIndex = 107
        Me.CheckBox_KB_group1.Text = "1"
        Me.CheckBox_KB_group1.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group2
        '
        Me.CheckBox_KB_group2.AutoSize = true
        Me.CheckBox_KB_group2.Location = New System.Drawing.Point(313, 52)
        Me.CheckBox_KB_group2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group2.Name = "CheckBox_KB_group2"
        Me.CheckBox_KB_group2.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group2.TabIndex = 108
        Me.CheckBox_KB_group2.Text = "2"
        Me.CheckBox_KB_group2.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group3
        '
        Me.CheckBox_KB_group3.AutoSize = true
        Me.CheckBox_KB_group3.Location = New System.Drawing.Point(364, 52)
        Me.CheckBox_KB_group3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group3.Name = "CheckBox_KB_group3"
        Me.CheckBox_KB_group3.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group3.TabIndex = 109
        Me.CheckBox_KB_group3.Text = "3"
        Me.CheckBox_KB_group3.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group4
        '
        Me.CheckBox_KB_group4.AutoSize = true
        Me.CheckBox_KB_group4.Location = New System.Drawing.Point(415, 52)
        Me.CheckBox_KB_group4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group4.Name = "CheckBox_KB_group4"
        Me.CheckBox_KB_group4.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group4.TabIndex = 110
        Me.CheckBox_KB_group4.Text = "4"
        Me.CheckBox_KB_group4.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group5
        '
        Me.CheckBox_KB_group5.AutoSize = true
        Me.CheckBox_KB_group5.Location = New System.Drawing.Point(465, 52)
        Me.CheckBox_KB_group5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group5.Name = "CheckBox_KB_group5"
        Me.CheckBox_KB_group5.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group5.TabIndex = 111
        Me.CheckBox_KB_group5.Text = "5"
        Me.CheckBox_KB_group5.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group8
        '
        Me.CheckBox_KB_group8.AutoSize = true
        Me.CheckBox_KB_group8.Location = New System.Drawing.Point(617, 52)
        Me.CheckBox_KB_group8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group8.Name = "CheckBox_KB_group8"
        Me.CheckBox_KB_group8.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group8.TabIndex = 114
        Me.CheckBox_KB_group8.Text = "8"
        Me.CheckBox_KB_group8.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group6
        '
        Me.CheckBox_KB_group6.AutoSize = true
        Me.CheckBox_KB_group6.Location = New System.Drawing.Point(516, 52)
        Me.CheckBox_KB_group6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group6.Name = "CheckBox_KB_group6"
        Me.CheckBox_KB_group6.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group6.TabIndex = 112
        Me.CheckBox_KB_group6.Text = "6"
        Me.CheckBox_KB_group6.UseVisualStyleBackColor = true
        '
        'CheckBox_KB_group7
        '
        Me.CheckBox_KB_group7.AutoSize = true
        Me.CheckBox_KB_group7.Location = New System.Drawing.Point(567, 52)
        Me.CheckBox_KB_group7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_KB_group7.Name = "CheckBox_KB_group7"
        Me.CheckBox_KB_group7.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_KB_group7.TabIndex = 113
        Me.CheckBox_KB_group7.Text = "7"
        Me.CheckBox_KB_group7.UseVisualStyleBackColor = true
        '
        'GroupBox_1w1
        '
        Me.GroupBox_1w1.Controls.Add(Me.Label_1W_arm_delay)
        Me.GroupBox_1w1.Controls.Add(Me.ComboBox_oxr_vxod_type)
        Me.GroupBox_1w1.Controls.Add(Me.ComboBox_1W_arm_delay)
        Me.GroupBox_1w1.Controls.Add(Me.Label_input_group)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group1)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group2)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group3)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group4)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group5)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group8)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group6)
        Me.GroupBox_1w1.Controls.Add(Me.CheckBox_input_group7)
        Me.GroupBox_1w1.Location = New System.Drawing.Point(Me.T_MAX, 105)
        Me.GroupBox_1w1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_1w1.Name = "GroupBox_1w1"
        Me.GroupBox_1w1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_1w1.Size = New System.Drawing.Size(700, 75)
        Me.GroupBox_1w1.TabIndex = Me.DS1820_8_W4
        Me.GroupBox_1w1.TabStop = false
        '
        'Label_1W_arm_delay
        '
        Me.Label_1W_arm_delay.AutoSize = true
        Me.Label_1W_arm_delay.Location = New System.Drawing.Point(8, 20)
        Me.Label_1W_arm_delay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_1W_arm_delay.Name = "Label_1W_arm_delay"
        Me.Label_1W_arm_delay.Size = New System.Drawing.Size(286, 16)
        Me.Label_1W_arm_delay.TabIndex = 93
        Me.Label_1W_arm_delay.Text = "Задержка постановки на охрану по входу: "
        '
        'ComboBox_oxr_vxod_type
        '
        Me.ComboBox_oxr_vxod_type.FormattingEnabled = true
        Me.ComboBox_oxr_vxod_type.Items.AddRange(New Object() {"постановка при появлении минуса", "постановка при обрыве минуса", "импульсный режим"})
        Me.ComboBox_oxr_vxod_type.Location = New System.Drawing.Point(397, 16)
        Me.ComboBox_oxr_vxod_type.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_oxr_vxod_type.Name = "ComboBox_oxr_vxod_type"
        Me.ComboBox_oxr_vxod_type.Size = New System.Drawing.Size(272, 24)
        Me.ComboBox_oxr_vxod_type.TabIndex = Me.DS1820_8_W3
        '
        'ComboBox_1W_arm_delay
        '
        Me.ComboBox_1W_arm_delay.FormattingEnabled = true
        Me.ComboBox_1W_arm_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        Me.ComboBox_1W_arm_delay.Location = New System.Drawing.Point(315, 16)
        Me.ComboBox_1W_arm_delay.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_1W_arm_delay.Name = "ComboBox_1W_arm_delay"
        Me.ComboBox_1W_arm_delay.Size = New System.Drawing.Size(73, 24)
        Me.ComboBox_1W_arm_delay.TabIndex = Me.DS1820_1_MIN_MAX_W
        '
        'Label_input_group
        '
        Me.Label_input_group.AutoSize = true
        Me.Label_input_group.Location = New System.Drawing.Point(9, 52)
        Me.Label_input_group.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_group.Name = "Label_input_group"
        Me.Label_input_group.Size = New System.Drawing.Size(Me.RADIO_9_10_GROUP_W, 16)
        Me.Label_input_group.TabIndex = 115
        Me.Label_input_group.Text = "Доступ к Группам по входу:"
        '
        'CheckBox_input_group1
        '
        Me.CheckBox_input_group1.AutoSize = true
        Me.CheckBox_input_group1.Location = New System.Drawing.Point(264, 50)
        Me.CheckBox_input_group1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group1.Name = "CheckBox_input_group1"
        Me.CheckBox_input_group1.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group1.TabIndex = 116
        Me.CheckBox_input_group1.Text = "1"
        Me.CheckBox_input_group1.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group2
        '
        Me.CheckBox_input_group2.AutoSize = true
        Me.CheckBox_input_group2.Location = New System.Drawing.Point(315, 50)
        Me.CheckBox_input_group2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group2.Name = "CheckBox_input_group2"
        Me.CheckBox_input_group2.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group2.TabIndex = 117
        Me.CheckBox_input_group2.Text = "2"
        Me.CheckBox_input_group2.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group3
        '
        Me.CheckBox_input_group3.AutoSize = true
        Me.CheckBox_input_group3.Location = New System.Drawing.Point(365, 50)
        Me.CheckBox_input_group3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group3.Name = "CheckBox_input_group3"
        Me.CheckBox_input_group3.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group3.TabIndex = 118
        Me.CheckBox_input_group3.Text = "3"
        Me.CheckBox_input_group3.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group4
        '
        Me.CheckBox_input_group4.AutoSize = true
        Me.CheckBox_input_group4.Location = New System.Drawing.Point(416, 50)
        Me.CheckBox_input_group4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group4.Name = "CheckBox_input_group4"
        Me.CheckBox_input_group4.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group4.TabIndex = 119
        Me.CheckBox_input_group4.Text = "4"
        Me.CheckBox_input_group4.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group5
        '
        Me.CheckBox_input_group5.AutoSize = true
        Me.CheckBox_input_group5.Location = New System.Drawing.Point(467, 50)
        Me.CheckBox_input_group5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group5.Name = "CheckBox_input_group5"
        Me.CheckBox_input_group5.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group5.TabIndex = 120
        Me.CheckBox_input_group5.Text = "5"
        Me.CheckBox_input_group5.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group8
        '
        Me.CheckBox_input_group8.AutoSize = true
        Me.CheckBox_input_group8.Location = New System.Drawing.Point(619, 50)
        Me.CheckBox_input_group8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group8.Name = "CheckBox_input_group8"
        Me.CheckBox_input_group8.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group8.TabIndex = 123
        Me.CheckBox_input_group8.Text = "8"
        Me.CheckBox_input_group8.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group6
        '
        Me.CheckBox_input_group6.AutoSize = true
        Me.CheckBox_input_group6.Location = New System.Drawing.Point(517, 50)
        Me.CheckBox_input_group6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group6.Name = "CheckBox_input_group6"
        Me.CheckBox_input_group6.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group6.TabIndex = 121
        Me.CheckBox_input_group6.Text = "6"
        Me.CheckBox_input_group6.UseVisualStyleBackColor = true
        '
        'CheckBox_input_group7
        '
        Me.CheckBox_input_group7.AutoSize = true
        Me.CheckBox_input_group7.Location = New System.Drawing.Point(568, 50)
        Me.CheckBox_input_group7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_input_group7.Name = "CheckBox_input_group7"
        Me.CheckBox_input_group7.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_input_group7.TabIndex = 122
        Me.CheckBox_input_group7.Text = "7"
        Me.CheckBox_input_group7.UseVisualStyleBackColor = true
        '
        'Label_oko_kb_code
        '
        Me.Label_oko_kb_code.AutoSize = true
        Me.Label_oko_kb_code.Location = New System.Drawing.Point(55, 80)
        Me.Label_oko_kb_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_oko_kb_code.Name = "Label_oko_kb_code"
        Me.Label_oko_kb_code.Size = New System.Drawing.Size(431, 16)
        Me.Label_oko_kb_code.TabIndex = Me.DS1820_8_W2
        Me.Label_oko_kb_code.Text = "Секретный код только для постановки/снятия охраны ( 4 цифры ):"
        '
        'TextBox_oko_kb_code
        '
        Me.TextBox_oko_kb_code.Location = New System.Drawing.Point(581, 80)
        Me.TextBox_oko_kb_code.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_oko_kb_code.Name = "TextBox_oko_kb_code"
        Me.TextBox_oko_kb_code.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_oko_kb_code.TabIndex = 128
        '
        'CheckBox_block_arm
        '
        Me.CheckBox_block_arm.AutoSize = true
        Me.CheckBox_block_arm.Location = New System.Drawing.Point(49, 486)
        Me.CheckBox_block_arm.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_block_arm.Name = "CheckBox_block_arm"
        Me.CheckBox_block_arm.Size = New System.Drawing.Size(423, 20)
        Me.CheckBox_block_arm.TabIndex = 127
        Me.CheckBox_block_arm.Text = "блокировка постановки на охрану при нарушении датчиков"
        Me.CheckBox_block_arm.UseVisualStyleBackColor = true
        '
        'CheckBox_arm_wireless_control
        '
        Me.CheckBox_arm_wireless_control.AutoSize = true
        Me.CheckBox_arm_wireless_control.Location = New System.Drawing.Point(49, 458)
        Me.CheckBox_arm_wireless_control.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_arm_wireless_control.Name = "CheckBox_arm_wireless_control"
        Me.CheckBox_arm_wireless_control.Size = New System.Drawing.Size(513, 20)
        Me.CheckBox_arm_wireless_control.TabIndex = 126
        Me.CheckBox_arm_wireless_control.Text = "оповещение о нарушенном радиогерконе в момент постановки на охрану"
        Me.CheckBox_arm_wireless_control.UseVisualStyleBackColor = true
        '
        'TextBox_force_code
        '
        Me.TextBox_force_code.Location = New System.Drawing.Point(581, 48)
        Me.TextBox_force_code.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_force_code.Name = "TextBox_force_code"
        Me.TextBox_force_code.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_force_code.TabIndex = 125
        '
        'Label_force_code
        '
        Me.Label_force_code.AutoSize = true
        Me.Label_force_code.Location = New System.Drawing.Point(53, 52)
        Me.Label_force_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_force_code.Name = "Label_force_code"
        Me.Label_force_code.Size = New System.Drawing.Size(470, 16)
        Me.Label_force_code.TabIndex = 124
        Me.Label_force_code.Text = "Секретный код для снятия охраны ""ПОД ПРИНУЖДЕНИЕМ"" ( 4 цифры ):"
        '
        'Label_balance_ussd
        '
        Me.Label_balance_ussd.AutoSize = true
        Me.Label_balance_ussd.Location = New System.Drawing.Point(304, 578)
        Me.Label_balance_ussd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_balance_ussd.Name = "Label_balance_ussd"
        Me.Label_balance_ussd.Size = New System.Drawing.Size(Me.IBUTTON_3_4_GROUP_W, 16)
        Me.Label_balance_ussd.TabIndex = Me.DS1820_1_W4
        Me.Label_balance_ussd.Text = "USSD-запрос на Баланс:"
        '
        'Label_balance_level
        '
        Me.Label_balance_level.AutoSize = true
        Me.Label_balance_level.Location = New System.Drawing.Point(47, 578)
        Me.Label_balance_level.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_balance_level.Name = "Label_balance_level"
        Me.Label_balance_level.Size = New System.Drawing.Size(108, 16)
        Me.Label_balance_level.TabIndex = Me.DS1820_1_W3
        Me.Label_balance_level.Text = "Порог баланса:"
        '
        'CheckBox_dtmf_not_owner_denied
        '
        Me.CheckBox_dtmf_not_owner_denied.AutoSize = true
        Me.CheckBox_dtmf_not_owner_denied.Location = New System.Drawing.Point(49, 401)
        Me.CheckBox_dtmf_not_owner_denied.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_dtmf_not_owner_denied.Name = "CheckBox_dtmf_not_owner_denied"
        Me.CheckBox_dtmf_not_owner_denied.Size = New System.Drawing.Size(342, 20)
        Me.CheckBox_dtmf_not_owner_denied.TabIndex = Me.DS1820_1_W2
        Me.CheckBox_dtmf_not_owner_denied.Text = "запрет на DTMF-управление с ""чужого"" номера"
        Me.CheckBox_dtmf_not_owner_denied.UseVisualStyleBackColor = true
        '
        'CheckBox_sms_not_owner_denied
        '
        Me.CheckBox_sms_not_owner_denied.AutoSize = true
        Me.CheckBox_sms_not_owner_denied.Location = New System.Drawing.Point(49, 373)
        Me.CheckBox_sms_not_owner_denied.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_sms_not_owner_denied.Name = "CheckBox_sms_not_owner_denied"
        Me.CheckBox_sms_not_owner_denied.Size = New System.Drawing.Size(333, 20)
        Me.CheckBox_sms_not_owner_denied.TabIndex = 100
        Me.CheckBox_sms_not_owner_denied.Text = "запрет на SMS-управление с ""чужого"" номера"
        Me.CheckBox_sms_not_owner_denied.UseVisualStyleBackColor = true
        '
        'TextBox_balance_ussd
        '
        Me.TextBox_balance_ussd.Location = New System.Drawing.Point(491, 575)
        Me.TextBox_balance_ussd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_balance_ussd.Name = "TextBox_balance_ussd"
        Me.TextBox_balance_ussd.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_balance_ussd.TabIndex = Me.DS1820_8_MIN_MAX_W
        '
        'TextBox_balance_level
        '
        Me.TextBox_balance_level.Location = New System.Drawing.Point(Me.IBUTTON_3_4_GROUP_W, 575)
        Me.TextBox_balance_level.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_balance_level.Name = "TextBox_balance_level"
        Me.TextBox_balance_level.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_balance_level.TabIndex = 98
        '
        'CheckBox_armed_gr8
        '
        Me.CheckBox_armed_gr8.AutoSize = true
        Me.CheckBox_armed_gr8.Location = New System.Drawing.Point(656, 546)
        Me.CheckBox_armed_gr8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr8.Name = "CheckBox_armed_gr8"
        Me.CheckBox_armed_gr8.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr8.TabIndex = Me.DS1820_LOOP
        Me.CheckBox_armed_gr8.Text = "8"
        Me.CheckBox_armed_gr8.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr7
        '
        Me.CheckBox_armed_gr7.AutoSize = true
        Me.CheckBox_armed_gr7.Location = New System.Drawing.Point(605, 546)
        Me.CheckBox_armed_gr7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr7.Name = "CheckBox_armed_gr7"
        Me.CheckBox_armed_gr7.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr7.TabIndex = Me.OWNER_7_8_GROUP_W
        Me.CheckBox_armed_gr7.Text = "7"
        Me.CheckBox_armed_gr7.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr6
        '
        Me.CheckBox_armed_gr6.AutoSize = true
        Me.CheckBox_armed_gr6.Location = New System.Drawing.Point(555, 546)
        Me.CheckBox_armed_gr6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr6.Name = "CheckBox_armed_gr6"
        Me.CheckBox_armed_gr6.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr6.TabIndex = Me.OWNER_3_4_GROUP_W
        Me.CheckBox_armed_gr6.Text = "6"
        Me.CheckBox_armed_gr6.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr5
        '
        Me.CheckBox_armed_gr5.AutoSize = true
        Me.CheckBox_armed_gr5.Location = New System.Drawing.Point(504, 546)
        Me.CheckBox_armed_gr5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr5.Name = "CheckBox_armed_gr5"
        Me.CheckBox_armed_gr5.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr5.TabIndex = Me.RADIO_16_MIN_MAX_W
        Me.CheckBox_armed_gr5.Text = "5"
        Me.CheckBox_armed_gr5.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr4
        '
        Me.CheckBox_armed_gr4.AutoSize = true
        Me.CheckBox_armed_gr4.Location = New System.Drawing.Point(453, 546)
        Me.CheckBox_armed_gr4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr4.Name = "CheckBox_armed_gr4"
        Me.CheckBox_armed_gr4.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr4.TabIndex = 82
        Me.CheckBox_armed_gr4.Text = "4"
        Me.CheckBox_armed_gr4.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr3
        '
        Me.CheckBox_armed_gr3.AutoSize = true
        Me.CheckBox_armed_gr3.Location = New System.Drawing.Point(403, 546)
        Me.CheckBox_armed_gr3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr3.Name = "CheckBox_armed_gr3"
        Me.CheckBox_armed_gr3.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr3.TabIndex = 80
        Me.CheckBox_armed_gr3.Text = "3"
        Me.CheckBox_armed_gr3.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr2
        '
        Me.CheckBox_armed_gr2.AutoSize = true
        Me.CheckBox_armed_gr2.Location = New System.Drawing.Point(352, 546)
        Me.CheckBox_armed_gr2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr2.Name = "CheckBox_armed_gr2"
        Me.CheckBox_armed_gr2.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr2.TabIndex = 78
        Me.CheckBox_armed_gr2.Text = "2"
        Me.CheckBox_armed_gr2.UseVisualStyleBackColor = true
        '
        'CheckBox_armed_gr1
        '
        Me.CheckBox_armed_gr1.AutoSize = true
        Me.CheckBox_armed_gr1.Location = New System.Drawing.Point(301, 546)
        Me.CheckBox_armed_gr1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_armed_gr1.Name = "CheckBox_armed_gr1"
        Me.CheckBox_armed_gr1.Size = New System.Drawing.Size(Me.MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_armed_gr1.TabIndex = 76
        Me.CheckBox_armed_gr1.Text = "1"
        Me.CheckBox_armed_gr1.UseVisualStyleBackColor = true
        '
        'Label_armed_gr
        '
        Me.Label_armed_gr.AutoSize = true
        Me.Label_armed_gr.Location = New System.Drawing.Point(48, 546)
        Me.Label_armed_gr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_armed_gr.Name = "Label_armed_gr"
        Me.Label_armed_gr.Size = New System.Drawing.Size(Me.RADIO_5_6_T_NAGREV_W, 16)
        Me.Label_armed_gr.TabIndex = 75
        Me.Label_armed_gr.Text = "Текущее состояние охраны Групп:"
        '
        'CheckBox_clear_buffer
        '
        Me.CheckBox_clear_buffer.AutoSize = true
        Me.CheckBox_clear_buffer.Location = New System.Drawing.Point(49, 513)
        Me.CheckBox_clear_buffer.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_clear_buffer.Name = "CheckBox_clear_buffer"
        Me.CheckBox_clear_buffer.Size = New System.Drawing.Size(363, 20)
        Me.CheckBox_clear_buffer.TabIndex = 74
        Me.CheckBox_clear_buffer.Text = "очистка буфера смс-сообщений при снятии охраны"
        Me.CheckBox_clear_buffer.UseVisualStyleBackColor = true
        '
        'CheckBox_arm_wire_control
        '
        Me.CheckBox_arm_wire_control.AutoSize = true
        Me.CheckBox_arm_wire_control.Location = New System.Drawing.Point(49, 430)
        Me.CheckBox_arm_wire_control.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_arm_wire_control.Name = "CheckBox_arm_wire_control"
        Me.CheckBox_arm_wire_control.Size = New System.Drawing.Size(458, 20)
        Me.CheckBox_arm_wire_control.TabIndex = 73
        Me.CheckBox_arm_wire_control.Text = "оповещение о нарушенном входе в момент постановки на охрану"
        Me.CheckBox_arm_wire_control.UseVisualStyleBackColor = true
        '
        'TextBox_code
        '
        Me.TextBox_code.Location = New System.Drawing.Point(581, 16)
        Me.TextBox_code.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_code.Name = "TextBox_code"
        Me.TextBox_code.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_code.TabIndex = 72
        '
        'Label_code
        '
        Me.Label_code.AutoSize = true
        Me.Label_code.Location = New System.Drawing.Point(52, 25)
        Me.Label_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_code.Name = "Label_code"
        Me.Label_code.Size = New System.Drawing.Size(469, 16)
        Me.Label_code.TabIndex = 71
        Me.Label_code.Text = "Секретный код Администратора для управления прибором ( 4 цифры ):"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(76, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Общие настройки"
        '
        'TabPage_ext_type
        '
        Me.TabPage_ext_type.Controls.Add(Me.ComboBox_ext_type)
        Me.TabPage_ext_type.Controls.Add(Me.Label_ext_type)
        Me.TabPage_ext_type.Controls.Add(Me.Label_ext)
        Me.TabPage_ext_type.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_ext_type.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_ext_type.Name = "TabPage_ext_type"
        Me.TabPage_ext_type.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_ext_type.TabIndex = 9
        Me.TabPage_ext_type.Text = "e_t"
        Me.TabPage_ext_type.UseVisualStyleBackColor = true
        '
        'ComboBox_ext_type
        '
        Me.ComboBox_ext_type.FormattingEnabled = true
        Me.ComboBox_ext_type.Items.AddRange(New Object() {"4 входа / 4 выхода", "8 входов", "8 выходов"})
        Me.ComboBox_ext_type.Location = New System.Drawing.Point(236, 43)
        Me.ComboBox_ext_type.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_ext_type.Name = "ComboBox_ext_type"
        Me.ComboBox_ext_type.Size = New System.Drawing.Size(291, 24)
        Me.ComboBox_ext_type.TabIndex = 116
        '
        'Label_ext_type
        '
        Me.Label_ext_type.AutoSize = true
        Me.Label_ext_type.Location = New System.Drawing.Point(53, 47)
        Me.Label_ext_type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ext_type.Name = "Label_ext_type"
        Me.Label_ext_type.Size = New System.Drawing.Size(163, 16)
        Me.Label_ext_type.TabIndex = 115
        Me.Label_ext_type.Text = "Тип платы расширения: "
        '
        'Label_ext
        '
        Me.Label_ext.AutoSize = true
        Me.Label_ext.Location = New System.Drawing.Point(71, 20)
        Me.Label_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ext.Name = "Label_ext"
        Me.Label_ext.Size = New System.Drawing.Size(128, 16)
        Me.Label_ext.TabIndex = 114
        Me.Label_ext.Text = "плата расширения"
        '
        'TabPage_ext_input
        '
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_timeout_ext_)
        Me.TabPage_ext_input.Controls.Add(Me.Label7)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_delay_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_proxodnoi_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_kz_obriv_24h_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_mode_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_vxod_mode_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_vxod_type_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_type_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_ring_vxod_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_sms_vxod_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_norma_event_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_invert_ext)
        Me.TabPage_ext_input.Controls.Add(Me.ComboBox_invert_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_timeout_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_timeout_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_filtr_len_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_filtr_len_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_no_ext)
        Me.TabPage_ext_input.Controls.Add(Me.TextBox_vxod_ok_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_no_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_ok_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_delay_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_24h_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_silent_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr8_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr7_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr6_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr5_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr4_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr3_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr2_ext)
        Me.TabPage_ext_input.Controls.Add(Me.CheckBox_vxod_gr1_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_vxod_gr_ext)
        Me.TabPage_ext_input.Controls.Add(Me.Label_input_ext)
        Me.TabPage_ext_input.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_ext_input.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_ext_input.Name = "TabPage_ext_input"
        Me.TabPage_ext_input.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_ext_input.TabIndex = Me.devision
        Me.TabPage_ext_input.Text = "e_i"
        Me.TabPage_ext_input.UseVisualStyleBackColor = true
        '
        'Label_vxod_timeout_ext_
        '
        Me.Label_vxod_timeout_ext_.AutoSize = true
        Me.Label_vxod_timeout_ext_.Location = New System.Drawing.Point(Me.DS1820_1_2_T_NAGREV_W, 409)
        Me.Label_vxod_timeout_ext_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_timeout_ext_.Name = "Label_vxod_timeout_ext_"
        Me.Label_vxod_timeout_ext_.Size = New System.Drawing.Size(Me.TAMPER_KB1_NORMA_EVENT, 16)
        Me.Label_vxod_timeout_ext_.TabIndex = Me.SMS_ARM_DISARM_W
        Me.Label_vxod_timeout_ext_.Text = "сек"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(Me.DS1820_1_2_T_NAGREV_W, 377)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(Me.OUTPUT_STATE_W, 16)
        Me.Label7.TabIndex = Me.TAMPER_220_GROUP_W
        Me.Label7.Text = "x 0.01 сек "
        '
        'TextBox_vxod_delay_ext
        '
        Me.TextBox_vxod_delay_ext.Location = New System.Drawing.Point(128, 343)
        Me.TextBox_vxod_delay_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_delay_ext.Name = "TextBox_vxod_delay_ext"
        Me.TextBox_vxod_delay_ext.Size = New System.Drawing.Size(Me.OWNER_5_6_GROUP_W, 22)
        Me.TextBox_vxod_delay_ext.TabIndex = Me.DS1820_7_8_GROUP_W
        '
        'CheckBox_vxod_proxodnoi_ext
        '
        Me.CheckBox_vxod_proxodnoi_ext.AutoSize = true
        Me.CheckBox_vxod_proxodnoi_ext.Location = New System.Drawing.Point(436, 292)
        Me.CheckBox_vxod_proxodnoi_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_proxodnoi_ext.Name = "CheckBox_vxod_proxodnoi_ext"
        Me.CheckBox_vxod_proxodnoi_ext.Size = New System.Drawing.Size(Me.DS1820_7_8_T_NAGREV_W, 20)
        Me.CheckBox_vxod_proxodnoi_ext.TabIndex = Me.DS1820_5_6_GROUP_W
        Me.CheckBox_vxod_proxodnoi_ext.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_vxod_proxodnoi_ext.UseVisualStyleBackColor = true
        '
        'CheckBox_kz_obriv_24h_ext
        '
        Me.CheckBox_kz_obriv_24h_ext.AutoSize = true
        Me.CheckBox_kz_obriv_24h_ext.Location = New System.Drawing.Point(143, 71)
        Me.CheckBox_kz_obriv_24h_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_kz_obriv_24h_ext.Name = "CheckBox_kz_obriv_24h_ext"
        Me.CheckBox_kz_obriv_24h_ext.Size = New System.Drawing.Size(330, 20)
        Me.CheckBox_kz_obriv_24h_ext.TabIndex = Me.DS1820_3_4_GROUP_W
        Me.CheckBox_kz_obriv_24h_ext.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
    End Sub



End Class
