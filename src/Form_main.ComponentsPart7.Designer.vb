Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_main))
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(828, 651)
        Me.RichTextBox2.TabIndex = 115
        Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
        '
        'Label_server_file_name
        '
        Me.Label_server_file_name.AutoSize = True
        Me.Label_server_file_name.Location = New System.Drawing.Point(11, TAMPER_ALARM_EVENT)
        Me.Label_server_file_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_server_file_name.Name = "Label_server_file_name"
        Me.Label_server_file_name.Size = New System.Drawing.Size(125, 16)
        Me.Label_server_file_name.TabIndex = 113
        Me.Label_server_file_name.Text = "Название файла: "
        '
        'TextBox_server_file_name
        '
        Me.TextBox_server_file_name.Location = New System.Drawing.Point(149, DISARMED_EVENT)
        Me.TextBox_server_file_name.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_server_file_name.Name = "TextBox_server_file_name"
        Me.TextBox_server_file_name.Size = New System.Drawing.Size(163, 22)
        Me.TextBox_server_file_name.TabIndex = 31
        '
        'Button_server_delete_file
        '
        Me.Button_server_delete_file.Location = New System.Drawing.Point(15, 144)
        Me.Button_server_delete_file.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_server_delete_file.Name = "Button_server_delete_file"
        Me.Button_server_delete_file.Size = New System.Drawing.Size(299, 32)
        Me.Button_server_delete_file.TabIndex = 5
        Me.Button_server_delete_file.Text = "Удалить файл с сервера"
        Me.Button_server_delete_file.UseVisualStyleBackColor = True
        '
        'Button_server_download_file
        '
        Me.Button_server_download_file.Location = New System.Drawing.Point(15, 105)
        Me.Button_server_download_file.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_server_download_file.Name = "Button_server_download_file"
        Me.Button_server_download_file.Size = New System.Drawing.Size(299, 32)
        Me.Button_server_download_file.TabIndex = 4
        Me.Button_server_download_file.Text = "Скачать файл с сервера"
        Me.Button_server_download_file.UseVisualStyleBackColor = True
        '
        'Button_server_upload_file
        '
        Me.Button_server_upload_file.Location = New System.Drawing.Point(15, PIN_CODE_W1)
        Me.Button_server_upload_file.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_server_upload_file.Name = "Button_server_upload_file"
        Me.Button_server_upload_file.Size = New System.Drawing.Size(299, 32)
        Me.Button_server_upload_file.TabIndex = 3
        Me.Button_server_upload_file.Text = "Загрузить файл на сервер"
        Me.Button_server_upload_file.UseVisualStyleBackColor = True
        '
        'Label_port1
        '
        Me.Label_port1.AutoSize = True
        Me.Label_port1.Location = New System.Drawing.Point(75, 83)
        Me.Label_port1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_port1.Name = "Label_port1"
        Me.Label_port1.Size = New System.Drawing.Size(DS1820_1_W2, 16)
        Me.Label_port1.TabIndex = 77
        Me.Label_port1.Text = "Порт серверу:"
        '
        'Button_default
        '
        Me.Button_default.Location = New System.Drawing.Point(4, 205)
        Me.Button_default.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_default.Name = "Button_default"
        Me.Button_default.Size = New System.Drawing.Size(324, 32)
        Me.Button_default.TabIndex = 3
        Me.Button_default.Text = "Налаштування за замовчуванням"
        Me.Button_default.UseVisualStyleBackColor = True
        '
        'Button_save_file
        '
        Me.Button_save_file.Location = New System.Drawing.Point(547, 9)
        Me.Button_save_file.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_save_file.Name = "Button_save_file"
        Me.Button_save_file.Size = New System.Drawing.Size(DS1820_1_2_GROUP_W, 56)
        Me.Button_save_file.TabIndex = 5
        Me.Button_save_file.Text = "Зберегти налаштування в файл"
        Me.Button_save_file.UseVisualStyleBackColor = True
        '
        'Button_open_file
        '
        Me.Button_open_file.Location = New System.Drawing.Point(375, 8)
        Me.Button_open_file.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_open_file.Name = "Button_open_file"
        Me.Button_open_file.Size = New System.Drawing.Size(164, OWNER8_PHONE_W1)
        Me.Button_open_file.TabIndex = 4
        Me.Button_open_file.Text = "Відкрити файл з налаштуваннями"
        Me.Button_open_file.UseVisualStyleBackColor = True
        '
        'Button_download
        '
        Me.Button_download.Enabled = False
        Me.Button_download.Location = New System.Drawing.Point(GPRS_PERIOD_W, 7)
        Me.Button_download.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_download.Name = "Button_download"
        Me.Button_download.Size = New System.Drawing.Size(SMS_ARM_DISARM_W, OWNER8_PHONE_W2)
        Me.Button_download.TabIndex = 3
        Me.Button_download.Text = "Записати налаштування в модем"
        Me.Button_download.UseVisualStyleBackColor = True
        '
        'Button_upload
        '
        Me.Button_upload.Enabled = False
        Me.Button_upload.Location = New System.Drawing.Point(4, 7)
        Me.Button_upload.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_upload.Name = "Button_upload"
        Me.Button_upload.Size = New System.Drawing.Size(DS1820_3_4_GROUP_W, OWNER8_PHONE_W2)
        Me.Button_upload.TabIndex = 2
        Me.Button_upload.Text = "Зчитати налаштування з модему"
        Me.Button_upload.UseVisualStyleBackColor = True
        '
        'GroupBox_GPRS
        '
        Me.GroupBox_GPRS.Controls.Add(Me.Label9)
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_APN)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_APN)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_gprs_password)
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_gprs_username)
        Me.GroupBox_GPRS.Controls.Add(Me.Label_gprs_username)
        Me.GroupBox_GPRS.Controls.Add(Me.TextBox_gprs_password)
        Me.GroupBox_GPRS.Location = New System.Drawing.Point(367, 204)
        Me.GroupBox_GPRS.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_GPRS.Name = "GroupBox_GPRS"
        Me.GroupBox_GPRS.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_GPRS.Size = New System.Drawing.Size(487, IBUTTON_9_10_GROUP_W)
        Me.GroupBox_GPRS.TabIndex = 142
        Me.GroupBox_GPRS.TabStop = False
        Me.GroupBox_GPRS.Text = "Налаштування GPRS*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 145)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(266, 16)
        Me.Label9.TabIndex = 148
        Me.Label9.Text = "* Використовуйте ЛИШЕ М2М sim-карти"
        '
        'TextBox_APN
        '
        Me.TextBox_APN.Location = New System.Drawing.Point(153, 26)
        Me.TextBox_APN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_APN.Name = "TextBox_APN"
        Me.TextBox_APN.Size = New System.Drawing.Size(RADIO_1_2_GROUP_W, 22)
        Me.TextBox_APN.TabIndex = RADIO_1_MIN_MAX_W
        '
        'Label_APN
        '
        Me.Label_APN.AutoSize = True
        Me.Label_APN.Location = New System.Drawing.Point(7, 27)
        Me.Label_APN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_APN.Name = "Label_APN"
        Me.Label_APN.Size = New System.Drawing.Size(138, 16)
        Me.Label_APN.TabIndex = OUTPUT_STATE_W
        Me.Label_APN.Text = "Точка доступу APN:"
        '
        'Label_gprs_password
        '
        Me.Label_gprs_password.AutoSize = True
        Me.Label_gprs_password.Location = New System.Drawing.Point(OWNER_3_4_GROUP_W, OWNER_5_6_GROUP_W)
        Me.Label_gprs_password.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_gprs_password.Name = "Label_gprs_password"
        Me.Label_gprs_password.Size = New System.Drawing.Size(OWNER8_PHONE_W3, 16)
        Me.Label_gprs_password.TabIndex = COUNTER_TYPE_W
        Me.Label_gprs_password.Text = "Пароль:"
        '
        'TextBox_gprs_username
        '
        Me.TextBox_gprs_username.Location = New System.Drawing.Point(153, 55)
        Me.TextBox_gprs_username.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_gprs_username.Name = "TextBox_gprs_username"
        Me.TextBox_gprs_username.Size = New System.Drawing.Size(123, 22)
        Me.TextBox_gprs_username.TabIndex = COUNTER_PORT_W2
        '
        'Label_gprs_username
        '
        Me.Label_gprs_username.AutoSize = True
        Me.Label_gprs_username.Location = New System.Drawing.Point(25, OWNER8_PHONE_W2)
        Me.Label_gprs_username.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_gprs_username.Name = "Label_gprs_username"
        Me.Label_gprs_username.Size = New System.Drawing.Size(120, 16)
        Me.Label_gprs_username.TabIndex = COUNTER_UART_W
        Me.Label_gprs_username.Text = "Ім'я користувача:"
        '
        'TextBox_gprs_password
        '
        Me.TextBox_gprs_password.Location = New System.Drawing.Point(153, RADIO_16_MIN_MAX_W)
        Me.TextBox_gprs_password.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_gprs_password.Name = "TextBox_gprs_password"
        Me.TextBox_gprs_password.Size = New System.Drawing.Size(123, 22)
        Me.TextBox_gprs_password.TabIndex = COUNTER_PORT_W3
        '
        'TextBox_Server1
        '
        Me.TextBox_Server1.Location = New System.Drawing.Point(RADIO_15_16_GROUP_W, 50)
        Me.TextBox_Server1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Server1.Name = "TextBox_Server1"
        Me.TextBox_Server1.Size = New System.Drawing.Size(DS1820_7_8_GROUP_W, 22)
        Me.TextBox_Server1.TabIndex = 75
        '
        'Label_server1
        '
        Me.Label_server1.AutoSize = True
        Me.Label_server1.Location = New System.Drawing.Point(OWNER8_PHONE_W2, 53)
        Me.Label_server1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_server1.Name = "Label_server1"
        Me.Label_server1.Size = New System.Drawing.Size(116, 16)
        Me.Label_server1.TabIndex = 74
        Me.Label_server1.Text = "Адреса серверу:"
        '
        'Label_gprs_period
        '
        Me.Label_gprs_period.AutoSize = True
        Me.Label_gprs_period.Location = New System.Drawing.Point(Balance_len, 25)
        Me.Label_gprs_period.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_gprs_period.Name = "Label_gprs_period"
        Me.Label_gprs_period.Size = New System.Drawing.Size(155, 16)
        Me.Label_gprs_period.TabIndex = 73
        Me.Label_gprs_period.Text = "Періодичність зв'язку:"
        '
        'TextBox_gprs_period
        '
        Me.TextBox_gprs_period.AcceptsReturn = True
        Me.TextBox_gprs_period.Location = New System.Drawing.Point(GPRS_PERIOD_W, 21)
        Me.TextBox_gprs_period.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_gprs_period.Name = "TextBox_gprs_period"
        Me.TextBox_gprs_period.Size = New System.Drawing.Size(73, 22)
        Me.TextBox_gprs_period.TabIndex = 72
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Оберіть СОМ-порт приладу: "
        '
        'Label_version
        '
        Me.Label_version.AutoSize = True
        Me.Label_version.Location = New System.Drawing.Point(20, 55)
        Me.Label_version.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_version.Name = "Label_version"
        Me.Label_version.Size = New System.Drawing.Size(16, 16)
        Me.Label_version.TabIndex = 5
        Me.Label_version.Text = "..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer_rf_data
        '
        Me.Timer_rf_data.Interval = 10000
        '
        'Timer_check_data
        '
        Me.Timer_check_data.Enabled = True
        '
        'RichTextBox1_
        '
        Me.RichTextBox1_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1_.Location = New System.Drawing.Point(8, 46)
        Me.RichTextBox1_.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1_.Name = "RichTextBox1_"
        Me.RichTextBox1_.Size = New System.Drawing.Size(844, 328)
        Me.RichTextBox1_.TabIndex = 72
        Me.RichTextBox1_.Text = ""
        '
        'Button_start_
        '
        Me.Button_start_.Enabled = False
        Me.Button_start_.Location = New System.Drawing.Point(8, 7)
        Me.Button_start_.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_start_.Name = "Button_start_"
        Me.Button_start_.Size = New System.Drawing.Size(97, 31)
        Me.Button_start_.TabIndex = 73
        Me.Button_start_.Text = "Старт"
        Me.Button_start_.UseVisualStyleBackColor = True
        '
        'Button_stop_
        '
        Me.Button_stop_.Enabled = False
        Me.Button_stop_.Location = New System.Drawing.Point(113, 7)
        Me.Button_stop_.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_stop_.Name = "Button_stop_"
        Me.Button_stop_.Size = New System.Drawing.Size(97, 31)
        Me.Button_stop_.TabIndex = 74
        Me.Button_stop_.Text = "Стоп"
        Me.Button_stop_.UseVisualStyleBackColor = True
        '
        'Label_GSM_level_
        '
        Me.Label_GSM_level_.AutoSize = True
        Me.Label_GSM_level_.Location = New System.Drawing.Point(219, 15)
        Me.Label_GSM_level_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_GSM_level_.Name = "Label_GSM_level_"
        Me.Label_GSM_level_.Size = New System.Drawing.Size(OWNER_3_4_GROUP_W, 16)
        Me.Label_GSM_level_.TabIndex = 75
        Me.Label_GSM_level_.Text = "Рівень GSM:"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Location = New System.Drawing.Point(3, 97)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(873, 429)
        Me.TabControl2.TabIndex = 76
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.PictureBox1)
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.Button_upload)
        Me.TabPage7.Controls.Add(Me.GroupBox_GPRS)
        Me.TabPage7.Controls.Add(Me.Button_open_file)
        Me.TabPage7.Controls.Add(Me.Button_save_file)
        Me.TabPage7.Controls.Add(Me.Button_default)
        Me.TabPage7.Controls.Add(Me.Button_download)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Size = New System.Drawing.Size(865, 400)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Налаштування"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(81, 257)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(RADIO_9_10_GROUP_W, 121)
        Me.PictureBox1.TabIndex = 147
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_gprs_period)
        Me.GroupBox2.Controls.Add(Me.TextBox_gprs_period)
        Me.GroupBox2.Controls.Add(Me.ComboBox_period_unit)
        Me.GroupBox2.Controls.Add(Me.Label_server1)
        Me.GroupBox2.Controls.Add(Me.TextBox_Server1)
        Me.GroupBox2.Controls.Add(Me.TextBox_port)
        Me.GroupBox2.Controls.Add(Me.Label_port1)
        Me.GroupBox2.Location = New System.Drawing.Point(367, 73)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(487, 124)
        Me.GroupBox2.TabIndex = 154
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Налаштування зв'язку"
        '
        'ComboBox_period_unit
        '
        Me.ComboBox_period_unit.AutoCompleteCustomSource.AddRange(New String() {"минут", "часов"})
        Me.ComboBox_period_unit.FormattingEnabled = True
        Me.ComboBox_period_unit.Items.AddRange(New Object() {"хвилин", "годин", "діб"})
        Me.ComboBox_period_unit.Location = New System.Drawing.Point(273, 21)
        Me.ComboBox_period_unit.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_period_unit.Name = "ComboBox_period_unit"
        Me.ComboBox_period_unit.Size = New System.Drawing.Size(93, 24)
        Me.ComboBox_period_unit.TabIndex = 145
        '
        'TextBox_port
        '
        Me.TextBox_port.Location = New System.Drawing.Point(RADIO_15_16_GROUP_W, 79)
        Me.TextBox_port.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_port.Name = "TextBox_port"
        Me.TextBox_port.Size = New System.Drawing.Size(74, 22)
        Me.TextBox_port.TabIndex = 146
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.ComboBox_counter_type)
        Me.GroupBox1.Controls.Add(Me.ComboBox_parity)
        Me.GroupBox1.Controls.Add(Me.Label_parity)
        Me.GroupBox1.Controls.Add(Me.Label_uart_baud)
        Me.GroupBox1.Controls.Add(Me.ComboBox_uart_baud)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 73)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(324, 124)
        Me.GroupBox1.TabIndex = 153
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Налаштування лічильника"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 24)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(COUNTER_TYPE_W, 16)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Модель лічильника:"
        '
        'ComboBox_counter_type
        '
        Me.ComboBox_counter_type.AutoCompleteCustomSource.AddRange(New String() {"минут", "часов"})
        Me.ComboBox_counter_type.FormattingEnabled = True
        Me.ComboBox_counter_type.Items.AddRange(New Object() {"СВТУ-11 RP", "СВТУ-11", "СВТУ-10М Мх RP", "СВТУ-10М 5Мх RP"})
        Me.ComboBox_counter_type.Location = New System.Drawing.Point(IBUTTON_3_4_GROUP_W, 21)
        Me.ComboBox_counter_type.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_counter_type.Name = "ComboBox_counter_type"
        Me.ComboBox_counter_type.Size = New System.Drawing.Size(138, 24)
        Me.ComboBox_counter_type.TabIndex = 149
        '
        'ComboBox_parity
        '
        Me.ComboBox_parity.AutoCompleteCustomSource.AddRange(New String() {"минут", "часов"})
        Me.ComboBox_parity.FormattingEnabled = True
        Me.ComboBox_parity.Items.AddRange(New Object() {"none", "even", "odd"})
        Me.ComboBox_parity.Location = New System.Drawing.Point(IBUTTON_3_4_GROUP_W, IBUTTON_LOOP)
        Me.ComboBox_parity.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_parity.Name = "ComboBox_parity"
        Me.ComboBox_parity.Size = New System.Drawing.Size(138, 24)
        Me.ComboBox_parity.TabIndex = 148
        '
        'Label_parity
        '
        Me.Label_parity.AutoSize = True
        Me.Label_parity.Location = New System.Drawing.Point(93, 93)
        Me.Label_parity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_parity.Name = "Label_parity"
        Me.Label_parity.Size = New System.Drawing.Size(OUTPUT_STATE_W, 16)
        Me.Label_parity.TabIndex = 151
        Me.Label_parity.Text = "Парність:"
        '
        'Label_uart_baud
        '
        Me.Label_uart_baud.AutoSize = True
        Me.Label_uart_baud.Location = New System.Drawing.Point(9, OWNER8_PHONE_W2)
        Me.Label_uart_baud.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_uart_baud.Name = "Label_uart_baud"
        Me.Label_uart_baud.Size = New System.Drawing.Size(152, 16)
        Me.Label_uart_baud.TabIndex = 150
        Me.Label_uart_baud.Text = "Швидкість СОМ-порту:"
        '
        'ComboBox_uart_baud
        '
        Me.ComboBox_uart_baud.AutoCompleteCustomSource.AddRange(New String() {"минут", "часов"})
        Me.ComboBox_uart_baud.FormattingEnabled = True
        Me.ComboBox_uart_baud.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.ComboBox_uart_baud.Location = New System.Drawing.Point(IBUTTON_3_4_GROUP_W, 56)
        Me.ComboBox_uart_baud.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_uart_baud.Name = "ComboBox_uart_baud"
        Me.ComboBox_uart_baud.Size = New System.Drawing.Size(138, 24)
        Me.ComboBox_uart_baud.TabIndex = 147
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.RichTextBox1_)
        Me.TabPage8.Controls.Add(Me.Label_GSM_level_)
        Me.TabPage8.Controls.Add(Me.Button_start_)
        Me.TabPage8.Controls.Add(Me.Button_stop_)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Size = New System.Drawing.Size(865, 382)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Логування"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'LinkLabel_server_oko
        '
        Me.LinkLabel_server_oko.AutoSize = True
        Me.LinkLabel_server_oko.Location = New System.Drawing.Point(742, 9)
        Me.LinkLabel_server_oko.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel_server_oko.Name = "LinkLabel_server_oko"
        Me.LinkLabel_server_oko.Size = New System.Drawing.Size(123, 16)
        Me.LinkLabel_server_oko.TabIndex = 71
        Me.LinkLabel_server_oko.TabStop = True
        Me.LinkLabel_server_oko.Text = "www.zalromex.com"
        Me.LinkLabel_server_oko.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 78)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Оберіть модель лічильника ""Elmetor"": "
        Me.Label11.Visible = False
        '
        'ComboBox_device_type
        '
        Me.ComboBox_device_type.FormattingEnabled = True
        Me.ComboBox_device_type.Items.AddRange(New Object() {"OKO-PRO", "OKO-U2", "OKO-7S", "OKO-PRO-X", "OKO-BL", "OKO-EX"})
        Me.ComboBox_device_type.Location = New System.Drawing.Point(284, 75)
        Me.ComboBox_device_type.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_device_type.Name = "ComboBox_device_type"
        Me.ComboBox_device_type.Size = New System.Drawing.Size(123, 24)
        Me.ComboBox_device_type.TabIndex = 7
        Me.ComboBox_device_type.Visible = False
        '
        'TextBox_send_period
        '
        Me.TextBox_send_period.Location = New System.Drawing.Point(440, OWNER8_PHONE_W2)
        Me.TextBox_send_period.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_send_period.Name = "TextBox_send_period"
        Me.TextBox_send_period.Size = New System.Drawing.Size(73, 22)
        Me.TextBox_send_period.TabIndex = 144
        Me.TextBox_send_period.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(412, OWNER8_PHONE_W2)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(411, 16)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Передача данных на сервер ( количество опросов счетчика ):"
        Me.Label6.Visible = False
        '
        'CheckBox_gprs_on
        '
        Me.CheckBox_gprs_on.AutoSize = True
        Me.CheckBox_gprs_on.Location = New System.Drawing.Point(415, 78)
        Me.CheckBox_gprs_on.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_gprs_on.Name = "CheckBox_gprs_on"
        Me.CheckBox_gprs_on.Size = New System.Drawing.Size(212, 20)
        Me.CheckBox_gprs_on.TabIndex = 70
        Me.CheckBox_gprs_on.Text = "передача данных на сервер"
        Me.CheckBox_gprs_on.UseVisualStyleBackColor = True
        Me.CheckBox_gprs_on.Visible = False
        '
        'Button_refresh_ports
        '
        Me.Button_refresh_ports.Image = My.Resources.Resources.reload
        Me.Button_refresh_ports.Location = New System.Drawing.Point(219, 15)
        Me.Button_refresh_ports.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_refresh_ports.Name = "Button_refresh_ports"
        Me.Button_refresh_ports.Size = New System.Drawing.Size(45, TAMPER_KB1_NORMA_EVENT)
        Me.Button_refresh_ports.TabIndex = 77
        Me.Button_refresh_ports.UseVisualStyleBackColor = True
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 527)
        Me.Controls.Add(Me.Button_refresh_ports)
        Me.Controls.Add(Me.TextBox_send_period)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox_device_type)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label_version)
        Me.Controls.Add(Me.LinkLabel_server_oko)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl_main)
        Me.Controls.Add(Me.Button_open_port)
        Me.Controls.Add(Me.ComboBox_port)
        Me.Controls.Add(Me.CheckBox_gprs_on)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_main"
        Me.Text = "EvtaLix-Belvedor tool"
        Me.TabControl_main.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl_config.ResumeLayout(False)
        Me.TabPage_input.ResumeLayout(False)
        Me.TabPage_input.PerformLayout()
        Me.GroupBox_acc.ResumeLayout(False)
        Me.GroupBox_acc.PerformLayout()
        Me.TabPage_owner.ResumeLayout(False)
        Me.TabPage_owner.PerformLayout()
        Me.TabPage_output.ResumeLayout(False)
        Me.TabPage_output.PerformLayout()
        Me.TabPage_IButton.ResumeLayout(False)
        Me.TabPage_IButton.PerformLayout()
        Me.TabPage_radio.ResumeLayout(False)
        Me.TabPage_radio.PerformLayout()
        Me.TabPage_DS1820.ResumeLayout(False)
        Me.TabPage_DS1820.PerformLayout()
        Me.TabPage_GPRS.ResumeLayout(False)
        Me.TabPage_GPRS.PerformLayout()
        Me.GroupBox_wifi.ResumeLayout(False)
        Me.GroupBox_wifi.PerformLayout()
        Me.GroupBox_clock.ResumeLayout(False)
        Me.GroupBox_clock.PerformLayout()
        Me.TabPage_start.ResumeLayout(False)
        Me.TabPage_start.PerformLayout()
        Me.TabPage_common.ResumeLayout(False)
        Me.TabPage_common.PerformLayout()
        Me.GroupBox_sirena.ResumeLayout(False)
        Me.GroupBox_sirena.PerformLayout()
        Me.GroupBox_kbm.ResumeLayout(False)
        Me.GroupBox_kbm.PerformLayout()
        Me.GroupBox_1w1.ResumeLayout(False)
        Me.GroupBox_1w1.PerformLayout()
        Me.TabPage_ext_type.ResumeLayout(False)
        Me.TabPage_ext_type.PerformLayout()
        Me.TabPage_ext_input.ResumeLayout(False)
        Me.TabPage_ext_input.PerformLayout()
        Me.TabPage_ext_output.ResumeLayout(False)
        Me.TabPage_ext_output.PerformLayout()
        Me.TabPage_timetable.ResumeLayout(False)
        Me.TabPage_timetable.PerformLayout()
        CType(Me.DataGridView_timetable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_adc.ResumeLayout(False)
        Me.TabPage_adc.PerformLayout()
        Me.TabPage_expert.ResumeLayout(False)
        Me.TabPage_expert.PerformLayout()
        Me.GroupBox_expert_number.ResumeLayout(False)
        Me.GroupBox_expert_number.PerformLayout()
        Me.GroupBox_expert_code.ResumeLayout(False)
        Me.GroupBox_expert_code.PerformLayout()
        Me.TabPage_ext0_input.ResumeLayout(False)
        Me.TabPage_ext0_input.PerformLayout()
        Me.TabPage_ext0_output.ResumeLayout(False)
        Me.TabPage_ext0_output.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView_sockets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_ext_board, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox_GPRS.ResumeLayout(False)
        Me.GroupBox_GPRS.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
