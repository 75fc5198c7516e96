Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.CheckBox_kz_obriv_24h_ext.UseVisualStyleBackColor = True
        Me.CheckBox_kz_obriv_24h_ext.Visible = False
        '
        'Label_vxod_mode_ext
        '
        Me.Label_vxod_mode_ext.AutoSize = True
        Me.Label_vxod_mode_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 217)
        Me.Label_vxod_mode_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_mode_ext.Name = "Label_vxod_mode_ext"
        Me.Label_vxod_mode_ext.Size = New System.Drawing.Size(97, 16)
        Me.Label_vxod_mode_ext.TabIndex = DS1820_1_2_GROUP_W
        Me.Label_vxod_mode_ext.Text = "Режим входа: "
        Me.Label_vxod_mode_ext.Visible = False
        '
        'ComboBox_vxod_mode_ext
        '
        Me.ComboBox_vxod_mode_ext.FormattingEnabled = True
        Me.ComboBox_vxod_mode_ext.Items.AddRange(New Object() {"охранный", "резерв", "вкл/выкл охраны - постановка при переходе входа в НОРМА", "вкл/выкл охраны - постановка при переходе входа в НАРУШЕНО", "вкл/выкл охраны - импульсный режим"})
        Me.ComboBox_vxod_mode_ext.Location = New System.Drawing.Point(149, 213)
        Me.ComboBox_vxod_mode_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_vxod_mode_ext.Name = "ComboBox_vxod_mode_ext"
        Me.ComboBox_vxod_mode_ext.Size = New System.Drawing.Size(564, 24)
        Me.ComboBox_vxod_mode_ext.TabIndex = IBUTTON_11_12_GROUP_W
        Me.ComboBox_vxod_mode_ext.Visible = False
        '
        'ComboBox_vxod_type_ext
        '
        Me.ComboBox_vxod_type_ext.FormattingEnabled = True
        Me.ComboBox_vxod_type_ext.Items.AddRange(New Object() {"простой (без резистора)", "классический охранный (резистор 3кОм)", "параметрический охранный (резисторы 3кОм и 2кОм)", "параметрический 2-х зонный ОКО (резисторы 1кОм-2шт., 2кОм)"})
        Me.ComboBox_vxod_type_ext.Location = New System.Drawing.Point(143, TAMPER_NORMA_EVENT)
        Me.ComboBox_vxod_type_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_vxod_type_ext.Name = "ComboBox_vxod_type_ext"
        Me.ComboBox_vxod_type_ext.Size = New System.Drawing.Size(571, 24)
        Me.ComboBox_vxod_type_ext.TabIndex = IBUTTON_9_10_GROUP_W
        '
        'Label_vxod_type_ext
        '
        Me.Label_vxod_type_ext.AutoSize = True
        Me.Label_vxod_type_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, TERMO_DS1820_1_EVENT)
        Me.Label_vxod_type_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_type_ext.Name = "Label_vxod_type_ext"
        Me.Label_vxod_type_ext.Size = New System.Drawing.Size(93, 16)
        Me.Label_vxod_type_ext.TabIndex = IBUTTON_7_8_GROUP_W
        Me.Label_vxod_type_ext.Text = "Тип шлейфа: "
        '
        'CheckBox_ring_vxod_ext
        '
        Me.CheckBox_ring_vxod_ext.AutoSize = True
        Me.CheckBox_ring_vxod_ext.Location = New System.Drawing.Point(393, 153)
        Me.CheckBox_ring_vxod_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_ring_vxod_ext.Name = "CheckBox_ring_vxod_ext"
        Me.CheckBox_ring_vxod_ext.Size = New System.Drawing.Size(77, 20)
        Me.CheckBox_ring_vxod_ext.TabIndex = IBUTTON_5_6_GROUP_W
        Me.CheckBox_ring_vxod_ext.Text = "Звонок"
        Me.CheckBox_ring_vxod_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_vxod_ext
        '
        Me.CheckBox_sms_vxod_ext.AutoSize = True
        Me.CheckBox_sms_vxod_ext.Location = New System.Drawing.Point(320, 153)
        Me.CheckBox_sms_vxod_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_sms_vxod_ext.Name = "CheckBox_sms_vxod_ext"
        Me.CheckBox_sms_vxod_ext.Size = New System.Drawing.Size(OWNER8_PHONE_W2, 20)
        Me.CheckBox_sms_vxod_ext.TabIndex = IBUTTON_3_4_GROUP_W
        Me.CheckBox_sms_vxod_ext.Text = "SMS"
        Me.CheckBox_sms_vxod_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_norma_event_ext
        '
        Me.CheckBox_vxod_norma_event_ext.AutoSize = True
        Me.CheckBox_vxod_norma_event_ext.Location = New System.Drawing.Point(320, 124)
        Me.CheckBox_vxod_norma_event_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_norma_event_ext.Name = "CheckBox_vxod_norma_event_ext"
        Me.CheckBox_vxod_norma_event_ext.Size = New System.Drawing.Size(RADIO_11_12_PARAMETER_W, 20)
        Me.CheckBox_vxod_norma_event_ext.TabIndex = IBUTTON_1_2_GROUP_W
        Me.CheckBox_vxod_norma_event_ext.Text = "оповещение при восстановлении"
        Me.CheckBox_vxod_norma_event_ext.UseVisualStyleBackColor = True
        '
        'Label_invert_ext
        '
        Me.Label_invert_ext.AutoSize = True
        Me.Label_invert_ext.Location = New System.Drawing.Point(309, RADIO_7_8_GROUP_W)
        Me.Label_invert_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_invert_ext.Name = "Label_invert_ext"
        Me.Label_invert_ext.Size = New System.Drawing.Size(104, 16)
        Me.Label_invert_ext.TabIndex = 167
        Me.Label_invert_ext.Text = "ТРЕВОГА при: "
        '
        'ComboBox_invert_ext
        '
        Me.ComboBox_invert_ext.FormattingEnabled = True
        Me.ComboBox_invert_ext.Items.AddRange(New Object() {"замыкании контактов датчика", "размыкании контактов датчика"})
        Me.ComboBox_invert_ext.Location = New System.Drawing.Point(428, ANSWER_ARM_PARAMETER_W)
        Me.ComboBox_invert_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_invert_ext.Name = "ComboBox_invert_ext"
        Me.ComboBox_invert_ext.Size = New System.Drawing.Size(285, 24)
        Me.ComboBox_invert_ext.TabIndex = 166
        '
        'TextBox_vxod_timeout_ext
        '
        Me.TextBox_vxod_timeout_ext.Location = New System.Drawing.Point(128, 405)
        Me.TextBox_vxod_timeout_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_timeout_ext.Name = "TextBox_vxod_timeout_ext"
        Me.TextBox_vxod_timeout_ext.Size = New System.Drawing.Size(OWNER_5_6_GROUP_W, 22)
        Me.TextBox_vxod_timeout_ext.TabIndex = 165
        '
        'Label_vxod_timeout_ext
        '
        Me.Label_vxod_timeout_ext.AutoSize = True
        Me.Label_vxod_timeout_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 409)
        Me.Label_vxod_timeout_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_timeout_ext.Name = "Label_vxod_timeout_ext"
        Me.Label_vxod_timeout_ext.Size = New System.Drawing.Size(55, 16)
        Me.Label_vxod_timeout_ext.TabIndex = 164
        Me.Label_vxod_timeout_ext.Text = "Пауза: "
        '
        'TextBox_filtr_len_ext
        '
        Me.TextBox_filtr_len_ext.Location = New System.Drawing.Point(128, 373)
        Me.TextBox_filtr_len_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_filtr_len_ext.Name = "TextBox_filtr_len_ext"
        Me.TextBox_filtr_len_ext.Size = New System.Drawing.Size(OWNER_5_6_GROUP_W, 22)
        Me.TextBox_filtr_len_ext.TabIndex = 163
        '
        'Label_filtr_len_ext
        '
        Me.Label_filtr_len_ext.AutoSize = True
        Me.Label_filtr_len_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 377)
        Me.Label_filtr_len_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_filtr_len_ext.Name = "Label_filtr_len_ext"
        Me.Label_filtr_len_ext.Size = New System.Drawing.Size(OWNER8_PHONE_W6, 16)
        Me.Label_filtr_len_ext.TabIndex = 162
        Me.Label_filtr_len_ext.Text = "Фильтр: "
        '
        'TextBox_vxod_no_ext
        '
        Me.TextBox_vxod_no_ext.Location = New System.Drawing.Point(39, ANSWER_ARM_PARAMETER_W)
        Me.TextBox_vxod_no_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_no_ext.Name = "TextBox_vxod_no_ext"
        Me.TextBox_vxod_no_ext.Size = New System.Drawing.Size(256, 22)
        Me.TextBox_vxod_no_ext.TabIndex = 161
        '
        'TextBox_vxod_ok_ext
        '
        Me.TextBox_vxod_ok_ext.Location = New System.Drawing.Point(39, 124)
        Me.TextBox_vxod_ok_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_ok_ext.Name = "TextBox_vxod_ok_ext"
        Me.TextBox_vxod_ok_ext.Size = New System.Drawing.Size(256, 22)
        Me.TextBox_vxod_ok_ext.TabIndex = 160
        '
        'Label_vxod_no_ext
        '
        Me.Label_vxod_no_ext.AutoSize = True
        Me.Label_vxod_no_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 161)
        Me.Label_vxod_no_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_no_ext.Name = "Label_vxod_no_ext"
        Me.Label_vxod_no_ext.Size = New System.Drawing.Size(RADIO_11_12_PARAMETER_W, 16)
        Me.Label_vxod_no_ext.TabIndex = 159
        Me.Label_vxod_no_ext.Text = "Текст в sms при состоянии ТРЕВОГА"
        '
        'Label_vxod_ok_ext
        '
        Me.Label_vxod_ok_ext.AutoSize = True
        Me.Label_vxod_ok_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 105)
        Me.Label_vxod_ok_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_ok_ext.Name = "Label_vxod_ok_ext"
        Me.Label_vxod_ok_ext.Size = New System.Drawing.Size(RADIO_13_14_T_NAGREV_W, 16)
        Me.Label_vxod_ok_ext.TabIndex = 158
        Me.Label_vxod_ok_ext.Text = "Текст в sms при состоянии НОРМА"
        '
        'Label_vxod_delay_ext
        '
        Me.Label_vxod_delay_ext.AutoSize = True
        Me.Label_vxod_delay_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, 347)
        Me.Label_vxod_delay_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_delay_ext.Name = "Label_vxod_delay_ext"
        Me.Label_vxod_delay_ext.Size = New System.Drawing.Size(78, 16)
        Me.Label_vxod_delay_ext.TabIndex = 157
        Me.Label_vxod_delay_ext.Text = "Задержка: "
        '
        'CheckBox_vxod_24h_ext
        '
        Me.CheckBox_vxod_24h_ext.AutoSize = True
        Me.CheckBox_vxod_24h_ext.Location = New System.Drawing.Point(39, 320)
        Me.CheckBox_vxod_24h_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_24h_ext.Name = "CheckBox_vxod_24h_ext"
        Me.CheckBox_vxod_24h_ext.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 20)
        Me.CheckBox_vxod_24h_ext.TabIndex = 155
        Me.CheckBox_vxod_24h_ext.Text = "режим входа ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_vxod_24h_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_silent_ext
        '
        Me.CheckBox_vxod_silent_ext.AutoSize = True
        Me.CheckBox_vxod_silent_ext.Location = New System.Drawing.Point(39, 292)
        Me.CheckBox_vxod_silent_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_silent_ext.Name = "CheckBox_vxod_silent_ext"
        Me.CheckBox_vxod_silent_ext.Size = New System.Drawing.Size(IBUTTON_9_10_GROUP_W, 20)
        Me.CheckBox_vxod_silent_ext.TabIndex = 154
        Me.CheckBox_vxod_silent_ext.Text = "режим входа ""ТИХИЙ"""
        Me.CheckBox_vxod_silent_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr8_ext
        '
        Me.CheckBox_vxod_gr8_ext.AutoSize = True
        Me.CheckBox_vxod_gr8_ext.Location = New System.Drawing.Point(393, 263)
        Me.CheckBox_vxod_gr8_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr8_ext.Name = "CheckBox_vxod_gr8_ext"
        Me.CheckBox_vxod_gr8_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr8_ext.TabIndex = 153
        Me.CheckBox_vxod_gr8_ext.Text = "8"
        Me.CheckBox_vxod_gr8_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr7_ext
        '
        Me.CheckBox_vxod_gr7_ext.AutoSize = True
        Me.CheckBox_vxod_gr7_ext.Location = New System.Drawing.Point(343, 263)
        Me.CheckBox_vxod_gr7_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr7_ext.Name = "CheckBox_vxod_gr7_ext"
        Me.CheckBox_vxod_gr7_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr7_ext.TabIndex = 152
        Me.CheckBox_vxod_gr7_ext.Text = "7"
        Me.CheckBox_vxod_gr7_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr6_ext
        '
        Me.CheckBox_vxod_gr6_ext.AutoSize = True
        Me.CheckBox_vxod_gr6_ext.Location = New System.Drawing.Point(292, 263)
        Me.CheckBox_vxod_gr6_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr6_ext.Name = "CheckBox_vxod_gr6_ext"
        Me.CheckBox_vxod_gr6_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr6_ext.TabIndex = 151
        Me.CheckBox_vxod_gr6_ext.Text = "6"
        Me.CheckBox_vxod_gr6_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr5_ext
        '
        Me.CheckBox_vxod_gr5_ext.AutoSize = True
        Me.CheckBox_vxod_gr5_ext.Location = New System.Drawing.Point(IN_3_4_PARAMETER_W, 263)
        Me.CheckBox_vxod_gr5_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr5_ext.Name = "CheckBox_vxod_gr5_ext"
        Me.CheckBox_vxod_gr5_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr5_ext.TabIndex = 150
        Me.CheckBox_vxod_gr5_ext.Text = "5"
        Me.CheckBox_vxod_gr5_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr4_ext
        '
        Me.CheckBox_vxod_gr4_ext.AutoSize = True
        Me.CheckBox_vxod_gr4_ext.Location = New System.Drawing.Point(191, 263)
        Me.CheckBox_vxod_gr4_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr4_ext.Name = "CheckBox_vxod_gr4_ext"
        Me.CheckBox_vxod_gr4_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr4_ext.TabIndex = 149
        Me.CheckBox_vxod_gr4_ext.Text = "4"
        Me.CheckBox_vxod_gr4_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr3_ext
        '
        Me.CheckBox_vxod_gr3_ext.AutoSize = True
        Me.CheckBox_vxod_gr3_ext.Location = New System.Drawing.Point(140, 263)
        Me.CheckBox_vxod_gr3_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr3_ext.Name = "CheckBox_vxod_gr3_ext"
        Me.CheckBox_vxod_gr3_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr3_ext.TabIndex = 148
        Me.CheckBox_vxod_gr3_ext.Text = "3"
        Me.CheckBox_vxod_gr3_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr2_ext
        '
        Me.CheckBox_vxod_gr2_ext.AutoSize = True
        Me.CheckBox_vxod_gr2_ext.Location = New System.Drawing.Point(RADIO_LOOP, 263)
        Me.CheckBox_vxod_gr2_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr2_ext.Name = "CheckBox_vxod_gr2_ext"
        Me.CheckBox_vxod_gr2_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr2_ext.TabIndex = 147
        Me.CheckBox_vxod_gr2_ext.Text = "2"
        Me.CheckBox_vxod_gr2_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr1_ext
        '
        Me.CheckBox_vxod_gr1_ext.AutoSize = True
        Me.CheckBox_vxod_gr1_ext.Location = New System.Drawing.Point(39, 263)
        Me.CheckBox_vxod_gr1_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr1_ext.Name = "CheckBox_vxod_gr1_ext"
        Me.CheckBox_vxod_gr1_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_vxod_gr1_ext.TabIndex = 146
        Me.CheckBox_vxod_gr1_ext.Text = "1"
        Me.CheckBox_vxod_gr1_ext.UseVisualStyleBackColor = True
        '
        'Label_vxod_gr_ext
        '
        Me.Label_vxod_gr_ext.AutoSize = True
        Me.Label_vxod_gr_ext.Location = New System.Drawing.Point(EXT_POWER_OFF_EVENT, RADIO_1_2_PARAMETER_W)
        Me.Label_vxod_gr_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_gr_ext.Name = "Label_vxod_gr_ext"
        Me.Label_vxod_gr_ext.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Me.Label_vxod_gr_ext.TabIndex = 145
        Me.Label_vxod_gr_ext.Text = "Принадлежность к охранным группам"
        '
        'Label_input_ext
        '
        Me.Label_input_ext.AutoSize = True
        Me.Label_input_ext.Location = New System.Drawing.Point(52, 15)
        Me.Label_input_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_ext.Name = "Label_input_ext"
        Me.Label_input_ext.Size = New System.Drawing.Size(TAMPER_ALARM_EVENT, 16)
        Me.Label_input_ext.TabIndex = 144
        Me.Label_input_ext.Text = "вход"
        '
        'TabPage_ext_output
        '
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_len_ext_)
        Me.TabPage_ext_output.Controls.Add(Me.ComboBox_output_timetable_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_timetable_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_check_group_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_wired_vxod_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_invert_output_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_group_armed_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr8_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr7_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr6_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr5_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr4_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr3_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr2_ext)
        Me.TabPage_ext_output.Controls.Add(Me.CheckBox_output_gr1_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_group_trevoga_ext)
        Me.TabPage_ext_output.Controls.Add(Me.TextBox_output_len_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_len_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_function_ext)
        Me.TabPage_ext_output.Controls.Add(Me.ComboBox_out_function_ext)
        Me.TabPage_ext_output.Controls.Add(Me.Label_output_ext)
        Me.TabPage_ext_output.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_ext_output.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_ext_output.Name = "TabPage_ext_output"
        Me.TabPage_ext_output.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_ext_output.TabIndex = 11
        Me.TabPage_ext_output.Text = "e_o"
        Me.TabPage_ext_output.UseVisualStyleBackColor = True
        '
        'Label_output_len_ext_
        '
        Me.Label_output_len_ext_.AutoSize = True
        Me.Label_output_len_ext_.Location = New System.Drawing.Point(IN_1_2_GROUP_W, OWNER_3_4_GROUP_W)
        Me.Label_output_len_ext_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_len_ext_.Name = "Label_output_len_ext_"
        Me.Label_output_len_ext_.Size = New System.Drawing.Size(OWNER8_PHONE_W5, 16)
        Me.Label_output_len_ext_.TabIndex = 156
        Me.Label_output_len_ext_.Text = "x 0.1 сек "
        '
        'ComboBox_output_timetable_ext
        '
        Me.ComboBox_output_timetable_ext.FormattingEnabled = True
        Me.ComboBox_output_timetable_ext.Items.AddRange(New Object() {"выключено", "Расписание-1", "Расписание-2", "Расписание-3", "Расписание-4", "Расписание-5", "Расписание-6", "Расписание-7", "Расписание-8"})
        Me.ComboBox_output_timetable_ext.Location = New System.Drawing.Point(195, IBUTTON_9_10_GROUP_W)
        Me.ComboBox_output_timetable_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_output_timetable_ext.Name = "ComboBox_output_timetable_ext"
        Me.ComboBox_output_timetable_ext.Size = New System.Drawing.Size(149, 24)
        Me.ComboBox_output_timetable_ext.TabIndex = 147
        '
        'Label_output_timetable_ext
        '
        Me.Label_output_timetable_ext.AutoSize = True
        Me.Label_output_timetable_ext.Location = New System.Drawing.Point(Balance_len, DS1820_5_6_GROUP_W)
        Me.Label_output_timetable_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_timetable_ext.Name = "Label_output_timetable_ext"
        Me.Label_output_timetable_ext.Size = New System.Drawing.Size(160, 16)
        Me.Label_output_timetable_ext.TabIndex = 146
        Me.Label_output_timetable_ext.Text = "Работа по расписанию:"
        Me.Label_output_timetable_ext.UseMnemonic = False
        '
        'Label_check_group_ext
        '
        Me.Label_check_group_ext.AutoSize = True
        Me.Label_check_group_ext.Location = New System.Drawing.Point(Balance_len, 119)
        Me.Label_check_group_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_check_group_ext.Name = "Label_check_group_ext"
        Me.Label_check_group_ext.Size = New System.Drawing.Size(116, 16)
        Me.Label_check_group_ext.TabIndex = COUNTER_PORT_W2
        Me.Label_check_group_ext.Text = "Укажите группы:"
        Me.Label_check_group_ext.Visible = False
        '
        'Label_wired_vxod_ext
        '
        Me.Label_wired_vxod_ext.AutoSize = True
        Me.Label_wired_vxod_ext.Location = New System.Drawing.Point(Balance_len, 119)
        Me.Label_wired_vxod_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_wired_vxod_ext.Name = "Label_wired_vxod_ext"
        Me.Label_wired_vxod_ext.Size = New System.Drawing.Size(RADIO_3_4_GROUP_W, 16)
        Me.Label_wired_vxod_ext.TabIndex = 132
        Me.Label_wired_vxod_ext.Text = "Укажите проводные входа:"
        Me.Label_wired_vxod_ext.Visible = False
        '
        'CheckBox_invert_output_ext
        '
        Me.CheckBox_invert_output_ext.AutoSize = True
        Me.CheckBox_invert_output_ext.Location = New System.Drawing.Point(603, 55)
        Me.CheckBox_invert_output_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_invert_output_ext.Name = "CheckBox_invert_output_ext"
        Me.CheckBox_invert_output_ext.Size = New System.Drawing.Size(IBUTTON_LOOP, 20)
        Me.CheckBox_invert_output_ext.TabIndex = DS1820_8_W4
        Me.CheckBox_invert_output_ext.Text = "инверсия"
        Me.CheckBox_invert_output_ext.UseVisualStyleBackColor = True
        '
        'Label_output_group_armed_ext
        '
        Me.Label_output_group_armed_ext.AutoSize = True
        Me.Label_output_group_armed_ext.Location = New System.Drawing.Point(Balance_len, 119)
        Me.Label_output_group_armed_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_group_armed_ext.Name = "Label_output_group_armed_ext"
        Me.Label_output_group_armed_ext.Size = New System.Drawing.Size(RADIO_7_8_T_NAGREV_W, 16)
        Me.Label_output_group_armed_ext.TabIndex = DS1820_8_W3
        Me.Label_output_group_armed_ext.Text = "Включение, если в охране группы:"
        Me.Label_output_group_armed_ext.Visible = False
        '
        'CheckBox_output_gr8_ext
        '
        Me.CheckBox_output_gr8_ext.AutoSize = True
        Me.CheckBox_output_gr8_ext.Location = New System.Drawing.Point(377, 139)
        Me.CheckBox_output_gr8_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr8_ext.Name = "CheckBox_output_gr8_ext"
        Me.CheckBox_output_gr8_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr8_ext.TabIndex = DS1820_8_W2
        Me.CheckBox_output_gr8_ext.Text = "8"
        Me.CheckBox_output_gr8_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr7_ext
        '
        Me.CheckBox_output_gr7_ext.AutoSize = True
        Me.CheckBox_output_gr7_ext.Location = New System.Drawing.Point(327, 139)
        Me.CheckBox_output_gr7_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr7_ext.Name = "CheckBox_output_gr7_ext"
        Me.CheckBox_output_gr7_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr7_ext.TabIndex = 128
        Me.CheckBox_output_gr7_ext.Text = "7"
        Me.CheckBox_output_gr7_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr6_ext
        '
        Me.CheckBox_output_gr6_ext.AutoSize = True
        Me.CheckBox_output_gr6_ext.Location = New System.Drawing.Point(276, 139)
        Me.CheckBox_output_gr6_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr6_ext.Name = "CheckBox_output_gr6_ext"
        Me.CheckBox_output_gr6_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr6_ext.TabIndex = 127
        Me.CheckBox_output_gr6_ext.Text = "6"
        Me.CheckBox_output_gr6_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr5_ext
        '
        Me.CheckBox_output_gr5_ext.AutoSize = True
        Me.CheckBox_output_gr5_ext.Location = New System.Drawing.Point(DS1820_3_4_T_NAGREV_W, 139)
        Me.CheckBox_output_gr5_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr5_ext.Name = "CheckBox_output_gr5_ext"
        Me.CheckBox_output_gr5_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr5_ext.TabIndex = 126
        Me.CheckBox_output_gr5_ext.Text = "5"
        Me.CheckBox_output_gr5_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr4_ext
        '
        Me.CheckBox_output_gr4_ext.AutoSize = True
        Me.CheckBox_output_gr4_ext.Location = New System.Drawing.Point(DS1820_3_4_GROUP_W, 139)
        Me.CheckBox_output_gr4_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr4_ext.Name = "CheckBox_output_gr4_ext"
        Me.CheckBox_output_gr4_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr4_ext.TabIndex = 125
        Me.CheckBox_output_gr4_ext.Text = "4"
        Me.CheckBox_output_gr4_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr3_ext
        '
        Me.CheckBox_output_gr3_ext.AutoSize = True
        Me.CheckBox_output_gr3_ext.Location = New System.Drawing.Point(124, 139)
        Me.CheckBox_output_gr3_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr3_ext.Name = "CheckBox_output_gr3_ext"
        Me.CheckBox_output_gr3_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr3_ext.TabIndex = 124
        Me.CheckBox_output_gr3_ext.Text = "3"
        Me.CheckBox_output_gr3_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr2_ext
        '
        Me.CheckBox_output_gr2_ext.AutoSize = True
        Me.CheckBox_output_gr2_ext.Location = New System.Drawing.Point(73, 139)
        Me.CheckBox_output_gr2_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr2_ext.Name = "CheckBox_output_gr2_ext"
        Me.CheckBox_output_gr2_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr2_ext.TabIndex = 123
        Me.CheckBox_output_gr2_ext.Text = "2"
        Me.CheckBox_output_gr2_ext.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr1_ext
        '
        Me.CheckBox_output_gr1_ext.AutoSize = True
        Me.CheckBox_output_gr1_ext.Location = New System.Drawing.Point(23, 139)
        Me.CheckBox_output_gr1_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr1_ext.Name = "CheckBox_output_gr1_ext"
        Me.CheckBox_output_gr1_ext.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_output_gr1_ext.TabIndex = 122
        Me.CheckBox_output_gr1_ext.Text = "1"
        Me.CheckBox_output_gr1_ext.UseVisualStyleBackColor = True
        '
        'Label_output_group_trevoga_ext
        '
        Me.Label_output_group_trevoga_ext.AutoSize = True
        Me.Label_output_group_trevoga_ext.Location = New System.Drawing.Point(17, 119)
        Me.Label_output_group_trevoga_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_group_trevoga_ext.Name = "Label_output_group_trevoga_ext"
        Me.Label_output_group_trevoga_ext.Size = New System.Drawing.Size(293, 16)
        Me.Label_output_group_trevoga_ext.TabIndex = 121
        Me.Label_output_group_trevoga_ext.Text = "Включение при тревоге датчика из группы:"
        '
        'TextBox_output_len_ext
        '
        Me.TextBox_output_len_ext.Location = New System.Drawing.Point(156, 82)
        Me.TextBox_output_len_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_output_len_ext.Name = "TextBox_output_len_ext"
        Me.TextBox_output_len_ext.Size = New System.Drawing.Size(OWNER_5_6_GROUP_W, 22)
        Me.TextBox_output_len_ext.TabIndex = 120
        '
        'Label_output_len_ext
        '
        Me.Label_output_len_ext.AutoSize = True
        Me.Label_output_len_ext.Location = New System.Drawing.Point(17, OWNER_3_4_GROUP_W)
        Me.Label_output_len_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_len_ext.Name = "Label_output_len_ext"
        Me.Label_output_len_ext.Size = New System.Drawing.Size(120, 16)
        Me.Label_output_len_ext.TabIndex = 119
        Me.Label_output_len_ext.Text = "Длина импульса: "
        '
        'Label_output_function_ext
        '
        Me.Label_output_function_ext.AutoSize = True
        Me.Label_output_function_ext.Location = New System.Drawing.Point(17, OWNER8_PHONE_W1)
        Me.Label_output_function_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_function_ext.Name = "Label_output_function_ext"
        Me.Label_output_function_ext.Size = New System.Drawing.Size(145, 16)
        Me.Label_output_function_ext.TabIndex = 118
        Me.Label_output_function_ext.Text = "Назначение выхода: "
        '
        'ComboBox_out_function_ext
        '
        Me.ComboBox_out_function_ext.FormattingEnabled = True
        Me.ComboBox_out_function_ext.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "резерв", "СИРЕНА", "СВЕТОДИОД", "резерв"})
        Me.ComboBox_out_function_ext.Location = New System.Drawing.Point(DS1820_3_4_GROUP_W, 53)
        Me.ComboBox_out_function_ext.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_out_function_ext.Name = "ComboBox_out_function_ext"
        Me.ComboBox_out_function_ext.Size = New System.Drawing.Size(419, 24)
        Me.ComboBox_out_function_ext.TabIndex = 117
        '
        'Label_output_ext
        '
        Me.Label_output_ext.AutoSize = True
        Me.Label_output_ext.Location = New System.Drawing.Point(T_MAX, 15)
        Me.Label_output_ext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_ext.Name = "Label_output_ext"
        Me.Label_output_ext.Size = New System.Drawing.Size(46, 16)
        Me.Label_output_ext.TabIndex = 116
        Me.Label_output_ext.Text = "выход"
        '
        'TabPage_timetable
        '
        Me.TabPage_timetable.Controls.Add(Me.DataGridView_timetable)
        Me.TabPage_timetable.Controls.Add(Me.Label_timetable)
        Me.TabPage_timetable.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_timetable.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_timetable.Name = "TabPage_timetable"
        Me.TabPage_timetable.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_timetable.TabIndex = IButton_max
        Me.TabPage_timetable.Text = "time"
        Me.TabPage_timetable.UseVisualStyleBackColor = True
        '
        'DataGridView_timetable
        '
        Me.DataGridView_timetable.AllowUserToAddRows = False
        Me.DataGridView_timetable.AllowUserToDeleteRows = False
        Me.DataGridView_timetable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_timetable.Location = New System.Drawing.Point(11, 46)
        Me.DataGridView_timetable.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView_timetable.Name = "DataGridView_timetable"
        Me.DataGridView_timetable.ReadOnly = True
        Me.DataGridView_timetable.RowHeadersWidth = 51
        Me.DataGridView_timetable.Size = New System.Drawing.Size(833, IN_7_8_GROUP_W)
        Me.DataGridView_timetable.TabIndex = 2
        '
        'Label_timetable
        '
        Me.Label_timetable.AutoSize = True
        Me.Label_timetable.Location = New System.Drawing.Point(73, IButton_max)
        Me.Label_timetable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_timetable.Name = "Label_timetable"
        Me.Label_timetable.Size = New System.Drawing.Size(OWNER_3_4_GROUP_W, 16)
        Me.Label_timetable.TabIndex = 1
        Me.Label_timetable.Text = "Расписание"
        '
        'TabPage_adc
        '
        Me.TabPage_adc.Controls.Add(Me.ComboBox_adc_output)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_output)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group8)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group7)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group6)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group5)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group4)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group3)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group2)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_adc_group1)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_group)
        Me.TabPage_adc.Controls.Add(Me.TextBox_adc_Vmax)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_Vmax)
        Me.TabPage_adc.Controls.Add(Me.TextBox_adc_Vmin)
        Me.TabPage_adc.Controls.Add(Me.Label_adc_Vmin)
        Me.TabPage_adc.Controls.Add(Me.CheckBox_tamper)
        Me.TabPage_adc.Controls.Add(Me.Label_adc)
        Me.TabPage_adc.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_adc.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_adc.Name = "TabPage_adc"
        Me.TabPage_adc.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_adc.TabIndex = 13
        Me.TabPage_adc.Text = "adc"
        Me.TabPage_adc.UseVisualStyleBackColor = True
        '
        'ComboBox_adc_output
        '
        Me.ComboBox_adc_output.FormattingEnabled = True
        Me.ComboBox_adc_output.Items.AddRange(New Object() {"выключено", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        Me.ComboBox_adc_output.Location = New System.Drawing.Point(DS1820_3_4_T_NAGREV_W, 197)
        Me.ComboBox_adc_output.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_adc_output.Name = "ComboBox_adc_output"
        Me.ComboBox_adc_output.Size = New System.Drawing.Size(116, 24)
        Me.ComboBox_adc_output.TabIndex = 160
        '
        'Label_adc_output
        '
        Me.Label_adc_output.AutoSize = True
        Me.Label_adc_output.Location = New System.Drawing.Point(OWNER8_PHONE_W1, 201)
        Me.Label_adc_output.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc_output.Name = "Label_adc_output"
        Me.Label_adc_output.Size = New System.Drawing.Size(150, 16)
        Me.Label_adc_output.TabIndex = 159
        Me.Label_adc_output.Text = "Управление выходом:"
        Me.Label_adc_output.UseMnemonic = False
        '
        'CheckBox_adc_group8
        '
        Me.CheckBox_adc_group8.AutoSize = True
        Me.CheckBox_adc_group8.Location = New System.Drawing.Point(416, 165)
        Me.CheckBox_adc_group8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group8.Name = "CheckBox_adc_group8"
        Me.CheckBox_adc_group8.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group8.TabIndex = 158
        Me.CheckBox_adc_group8.Text = "8"
        Me.CheckBox_adc_group8.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group7
        '
        Me.CheckBox_adc_group7.AutoSize = True
        Me.CheckBox_adc_group7.Location = New System.Drawing.Point(365, 165)
        Me.CheckBox_adc_group7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group7.Name = "CheckBox_adc_group7"
        Me.CheckBox_adc_group7.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group7.TabIndex = 157
        Me.CheckBox_adc_group7.Text = "7"
        Me.CheckBox_adc_group7.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group6
        '
        Me.CheckBox_adc_group6.AutoSize = True
        Me.CheckBox_adc_group6.Location = New System.Drawing.Point(315, 165)
        Me.CheckBox_adc_group6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group6.Name = "CheckBox_adc_group6"
        Me.CheckBox_adc_group6.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group6.TabIndex = 156
        Me.CheckBox_adc_group6.Text = "6"
        Me.CheckBox_adc_group6.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group5
        '
        Me.CheckBox_adc_group5.AutoSize = True
        Me.CheckBox_adc_group5.Location = New System.Drawing.Point(264, 165)
        Me.CheckBox_adc_group5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group5.Name = "CheckBox_adc_group5"
        Me.CheckBox_adc_group5.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group5.TabIndex = 155
        Me.CheckBox_adc_group5.Text = "5"
        Me.CheckBox_adc_group5.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group4
        '
        Me.CheckBox_adc_group4.AutoSize = True
        Me.CheckBox_adc_group4.Location = New System.Drawing.Point(213, 165)
        Me.CheckBox_adc_group4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group4.Name = "CheckBox_adc_group4"
        Me.CheckBox_adc_group4.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group4.TabIndex = 154
        Me.CheckBox_adc_group4.Text = "4"
        Me.CheckBox_adc_group4.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group3
        '
        Me.CheckBox_adc_group3.AutoSize = True
        Me.CheckBox_adc_group3.Location = New System.Drawing.Point(163, 165)
        Me.CheckBox_adc_group3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group3.Name = "CheckBox_adc_group3"
        Me.CheckBox_adc_group3.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group3.TabIndex = 153
        Me.CheckBox_adc_group3.Text = "3"
        Me.CheckBox_adc_group3.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group2
        '
        Me.CheckBox_adc_group2.AutoSize = True
        Me.CheckBox_adc_group2.Location = New System.Drawing.Point(112, 165)
        Me.CheckBox_adc_group2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group2.Name = "CheckBox_adc_group2"
        Me.CheckBox_adc_group2.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group2.TabIndex = 152
        Me.CheckBox_adc_group2.Text = "2"
        Me.CheckBox_adc_group2.UseVisualStyleBackColor = True
        '
        'CheckBox_adc_group1
        '
        Me.CheckBox_adc_group1.AutoSize = True
        Me.CheckBox_adc_group1.Location = New System.Drawing.Point(OWNER8_PHONE_W5, 165)
        Me.CheckBox_adc_group1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_adc_group1.Name = "CheckBox_adc_group1"
        Me.CheckBox_adc_group1.Size = New System.Drawing.Size(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_adc_group1.TabIndex = 151
        Me.CheckBox_adc_group1.Text = "1"
        Me.CheckBox_adc_group1.UseVisualStyleBackColor = True
        '
        'Label_adc_group
        '
        Me.Label_adc_group.AutoSize = True
        Me.Label_adc_group.Location = New System.Drawing.Point(OWNER8_PHONE_W1, 145)
        Me.Label_adc_group.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc_group.Name = "Label_adc_group"
        Me.Label_adc_group.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Me.Label_adc_group.TabIndex = 150
        Me.Label_adc_group.Text = "Принадлежность к охранным группам"
        '
        'TextBox_adc_Vmax
        '
        Me.TextBox_adc_Vmax.Location = New System.Drawing.Point(RADIO_15_16_PARAMETER_W, 105)
        Me.TextBox_adc_Vmax.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_adc_Vmax.Name = "TextBox_adc_Vmax"
        Me.TextBox_adc_Vmax.Size = New System.Drawing.Size(49, 22)
        Me.TextBox_adc_Vmax.TabIndex = 149
        '
        'Label_adc_Vmax
        '
        Me.Label_adc_Vmax.AutoSize = True
        Me.Label_adc_Vmax.Location = New System.Drawing.Point(OWNER8_PHONE_W1, 108)
        Me.Label_adc_Vmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc_Vmax.Name = "Label_adc_Vmax"
        Me.Label_adc_Vmax.Size = New System.Drawing.Size(IBUTTON_11_12_GROUP_W, 16)
        Me.Label_adc_Vmax.TabIndex = 148
        Me.Label_adc_Vmax.Text = "Напряжение Vmax, В: 0.1 х"
        '
        'TextBox_adc_Vmin
        '
        Me.TextBox_adc_Vmin.Location = New System.Drawing.Point(RADIO_15_16_PARAMETER_W, OUTPUT_STATE_W)
        Me.TextBox_adc_Vmin.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_adc_Vmin.Name = "TextBox_adc_Vmin"
        Me.TextBox_adc_Vmin.Size = New System.Drawing.Size(49, 22)
        Me.TextBox_adc_Vmin.TabIndex = 147
        '
        'Label_adc_Vmin
        '
        Me.Label_adc_Vmin.AutoSize = True
        Me.Label_adc_Vmin.Location = New System.Drawing.Point(OWNER8_PHONE_W1, 71)
        Me.Label_adc_Vmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc_Vmin.Name = "Label_adc_Vmin"
        Me.Label_adc_Vmin.Size = New System.Drawing.Size(IBUTTON_9_10_GROUP_W, 16)
        Me.Label_adc_Vmin.TabIndex = 146
        Me.Label_adc_Vmin.Text = "Напряжение Vmin, В:  0.1 х"
        '
        'CheckBox_tamper
        '
        Me.CheckBox_tamper.AutoSize = True
        Me.CheckBox_tamper.Location = New System.Drawing.Point(315, devision)
        Me.CheckBox_tamper.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_tamper.Name = "CheckBox_tamper"
        Me.CheckBox_tamper.Size = New System.Drawing.Size(266, 20)
        Me.CheckBox_tamper.TabIndex = 145
        Me.CheckBox_tamper.Text = "тампер вместо аналогового входа-1"
        Me.CheckBox_tamper.UseVisualStyleBackColor = True
        '
        'Label_adc
        '
        Me.Label_adc.AutoSize = True
        Me.Label_adc.Location = New System.Drawing.Point(79, 11)
        Me.Label_adc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc.Name = "Label_adc"
        Me.Label_adc.Size = New System.Drawing.Size(120, 16)
        Me.Label_adc.TabIndex = 1
        Me.Label_adc.Text = "Аналоговый вход"
        '
        'TabPage_expert
        '
        Me.TabPage_expert.Controls.Add(Me.ComboBox_socket_timetable)
        Me.TabPage_expert.Controls.Add(Me.Label_socket_timetable)
        Me.TabPage_expert.Controls.Add(Me.GroupBox_expert_number)
        Me.TabPage_expert.Controls.Add(Me.GroupBox_expert_code)
        Me.TabPage_expert.Controls.Add(Me.Label_expert_dip)
        Me.TabPage_expert.Controls.Add(Me.CheckBox_expert_sync_out)
        Me.TabPage_expert.Controls.Add(Me.Label_expert)
        Me.TabPage_expert.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_expert.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_expert.Name = "TabPage_expert"
        Me.TabPage_expert.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_expert.TabIndex = 14
        Me.TabPage_expert.Text = "expert"
        Me.TabPage_expert.UseVisualStyleBackColor = True
        '
        'ComboBox_socket_timetable
        '
        Me.ComboBox_socket_timetable.FormattingEnabled = True
        Me.ComboBox_socket_timetable.Items.AddRange(New Object() {"выключено", "Расписание-1", "Расписание-2", "Расписание-3", "Расписание-4", "Расписание-5", "Расписание-6", "Расписание-7", "Расписание-8"})
        Me.ComboBox_socket_timetable.Location = New System.Drawing.Point(IN_1_2_PARAMETER_W, 191)
        Me.ComboBox_socket_timetable.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_socket_timetable.Name = "ComboBox_socket_timetable"
        Me.ComboBox_socket_timetable.Size = New System.Drawing.Size(149, 24)
        Me.ComboBox_socket_timetable.TabIndex = 163
        '
        'Label_socket_timetable
        '
        Me.Label_socket_timetable.AutoSize = True
        Me.Label_socket_timetable.Location = New System.Drawing.Point(OWNER8_PHONE_W8, 194)
        Me.Label_socket_timetable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_socket_timetable.Name = "Label_socket_timetable"
        Me.Label_socket_timetable.Size = New System.Drawing.Size(160, 16)
        Me.Label_socket_timetable.TabIndex = 162
        Me.Label_socket_timetable.Text = "Работа по расписанию:"
        Me.Label_socket_timetable.UseMnemonic = False
        '
        'GroupBox_expert_number
        '
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_9)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_6)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_7)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_8)
        Me.GroupBox_expert_number.Controls.Add(Me.CheckBox_expert_10)
        Me.GroupBox_expert_number.Location = New System.Drawing.Point(216, 122)
        Me.GroupBox_expert_number.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_expert_number.Name = "GroupBox_expert_number"
        Me.GroupBox_expert_number.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_expert_number.Size = New System.Drawing.Size(147, 44)
        Me.GroupBox_expert_number.TabIndex = 161
        Me.GroupBox_expert_number.TabStop = False
        Me.GroupBox_expert_number.Text = "номер розетки"
        '
        'CheckBox_expert_9
        '
        Me.CheckBox_expert_9.AutoSize = True
        Me.CheckBox_expert_9.Enabled = False
        Me.CheckBox_expert_9.Location = New System.Drawing.Point(RADIO_LOOP, 20)
        Me.CheckBox_expert_9.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_9.Name = "CheckBox_expert_9"
        Me.CheckBox_expert_9.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_9.TabIndex = 156
        Me.CheckBox_expert_9.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_6
        '
        Me.CheckBox_expert_6.AutoSize = True
        Me.CheckBox_expert_6.Enabled = False
        Me.CheckBox_expert_6.Location = New System.Drawing.Point(5, 20)
        Me.CheckBox_expert_6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_6.Name = "CheckBox_expert_6"
        Me.CheckBox_expert_6.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_6.TabIndex = 153
        Me.CheckBox_expert_6.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_7
        '
        Me.CheckBox_expert_7.AutoSize = True
        Me.CheckBox_expert_7.Enabled = False
        Me.CheckBox_expert_7.Location = New System.Drawing.Point(DISARMED_EVENT, 20)
        Me.CheckBox_expert_7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_7.Name = "CheckBox_expert_7"
        Me.CheckBox_expert_7.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_7.TabIndex = 154
        Me.CheckBox_expert_7.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_8
        '
        Me.CheckBox_expert_8.AutoSize = True
        Me.CheckBox_expert_8.Enabled = False
        Me.CheckBox_expert_8.Location = New System.Drawing.Point(OWNER8_PHONE_W5, 20)
        Me.CheckBox_expert_8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_8.Name = "CheckBox_expert_8"
        Me.CheckBox_expert_8.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_8.TabIndex = 155
        Me.CheckBox_expert_8.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_10
        '
        Me.CheckBox_expert_10.AutoSize = True
        Me.CheckBox_expert_10.Enabled = False
        Me.CheckBox_expert_10.Location = New System.Drawing.Point(117, 20)
        Me.CheckBox_expert_10.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_10.Name = "CheckBox_expert_10"
        Me.CheckBox_expert_10.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_10.TabIndex = 157
        Me.CheckBox_expert_10.UseVisualStyleBackColor = True
        '
        'GroupBox_expert_code
        '
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_3)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_1)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_2)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_4)
        Me.GroupBox_expert_code.Controls.Add(Me.CheckBox_expert_5)
        Me.GroupBox_expert_code.Location = New System.Drawing.Point(OUTPUT_STATE_W, 122)
        Me.GroupBox_expert_code.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_expert_code.Name = "GroupBox_expert_code"
        Me.GroupBox_expert_code.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_expert_code.Size = New System.Drawing.Size(147, 44)
        Me.GroupBox_expert_code.TabIndex = 160
        Me.GroupBox_expert_code.TabStop = False
        Me.GroupBox_expert_code.Text = "код пульта"
        '
        'CheckBox_expert_3
        '
        Me.CheckBox_expert_3.AutoSize = True
        Me.CheckBox_expert_3.Location = New System.Drawing.Point(OWNER8_PHONE_W8, 20)
        Me.CheckBox_expert_3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_3.Name = "CheckBox_expert_3"
        Me.CheckBox_expert_3.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_3.TabIndex = 150
        Me.CheckBox_expert_3.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_1
        '
        Me.CheckBox_expert_1.AutoSize = True
        Me.CheckBox_expert_1.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_expert_1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_1.Name = "CheckBox_expert_1"
        Me.CheckBox_expert_1.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_1.TabIndex = 148
        Me.CheckBox_expert_1.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_2
        '
        Me.CheckBox_expert_2.AutoSize = True
        Me.CheckBox_expert_2.Location = New System.Drawing.Point(MAIN_POWER_LOW_EVENT, 20)
        Me.CheckBox_expert_2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_2.Name = "CheckBox_expert_2"
        Me.CheckBox_expert_2.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_2.TabIndex = 149
        Me.CheckBox_expert_2.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_4
        '
        Me.CheckBox_expert_4.AutoSize = True
        Me.CheckBox_expert_4.Location = New System.Drawing.Point(DS1820_1_MIN_MAX_W, 20)
        Me.CheckBox_expert_4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_4.Name = "CheckBox_expert_4"
        Me.CheckBox_expert_4.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_4.TabIndex = 151
        Me.CheckBox_expert_4.UseVisualStyleBackColor = True
        '
        'CheckBox_expert_5
        '
        Me.CheckBox_expert_5.AutoSize = True
        Me.CheckBox_expert_5.Location = New System.Drawing.Point(120, 20)
        Me.CheckBox_expert_5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_5.Name = "CheckBox_expert_5"
        Me.CheckBox_expert_5.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox_expert_5.TabIndex = 152
        Me.CheckBox_expert_5.UseVisualStyleBackColor = True
        '
        'Label_expert_dip
        '
        Me.Label_expert_dip.AutoSize = True
        Me.Label_expert_dip.Location = New System.Drawing.Point(83, DS1820_1_W3)
        Me.Label_expert_dip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_expert_dip.Name = "Label_expert_dip"
        Me.Label_expert_dip.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Me.Label_expert_dip.TabIndex = 158
        Me.Label_expert_dip.Text = "Положение переключателей розетки"
        '
        'CheckBox_expert_sync_out
        '
        Me.CheckBox_expert_sync_out.AutoSize = True
        Me.CheckBox_expert_sync_out.Location = New System.Drawing.Point(OUTPUT_STATE_W, 44)
        Me.CheckBox_expert_sync_out.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_expert_sync_out.Name = "CheckBox_expert_sync_out"
        Me.CheckBox_expert_sync_out.Size = New System.Drawing.Size(202, 20)
        Me.CheckBox_expert_sync_out.TabIndex = 147
        Me.CheckBox_expert_sync_out.Text = "синхронизация с выходом-"
        Me.CheckBox_expert_sync_out.UseVisualStyleBackColor = True
        '
        'Label_expert
        '
        Me.Label_expert.AutoSize = True
        Me.Label_expert.Location = New System.Drawing.Point(83, 14)
        Me.Label_expert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_expert.Name = "Label_expert"
        Me.Label_expert.Size = New System.Drawing.Size(110, 16)
        Me.Label_expert.TabIndex = 146
        Me.Label_expert.Text = "Блок- , розетка-"
        '
        'TabPage_ext0_input
        '
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_timeout_ext0_)
        Me.TabPage_ext0_input.Controls.Add(Me.Label8)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_out_active)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_delay_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_proxodnoi_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_kz_obriv_24h_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_mode_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_vxod_mode_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_vxod_type_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_type_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_ring_vxod_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_sms_vxod_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_norma_event_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_invert_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.ComboBox_invert_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_timeout_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_timeout_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_filtr_len_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_filtr_len_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_no_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.TextBox_vxod_ok_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_no_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_ok_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_delay_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_24h_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_silent_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr8_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr7_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr6_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr5_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr4_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr3_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr2_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.CheckBox_vxod_gr1_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_vxod_gr_ext0)
        Me.TabPage_ext0_input.Controls.Add(Me.Label_input_ext0)
        Me.TabPage_ext0_input.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_ext0_input.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_ext0_input.Name = "TabPage_ext0_input"
        Me.TabPage_ext0_input.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_ext0_input.TabIndex = 15
        Me.TabPage_ext0_input.Text = "e0_i"
        Me.TabPage_ext0_input.UseVisualStyleBackColor = True
        '
        'Label_vxod_timeout_ext0_
        '
        Me.Label_vxod_timeout_ext0_.AutoSize = True
        Me.Label_vxod_timeout_ext0_.Location = New System.Drawing.Point(212, 412)
        Me.Label_vxod_timeout_ext0_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_timeout_ext0_.Name = "Label_vxod_timeout_ext0_"
        Me.Label_vxod_timeout_ext0_.Size = New System.Drawing.Size(TAMPER_KB1_NORMA_EVENT, 16)
        Me.Label_vxod_timeout_ext0_.TabIndex = 213
        Me.Label_vxod_timeout_ext0_.Text = "сек"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(212, 380)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(OUTPUT_STATE_W, 16)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "x 0.01 сек "
        '
        'CheckBox_out_active
        '
        Me.CheckBox_out_active.AutoSize = True
        Me.CheckBox_out_active.Location = New System.Drawing.Point(348, 14)
        Me.CheckBox_out_active.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_out_active.Name = "CheckBox_out_active"
        Me.CheckBox_out_active.Size = New System.Drawing.Size(159, 20)
        Me.CheckBox_out_active.TabIndex = 211
        Me.CheckBox_out_active.Text = "выход вместо входа"
        Me.CheckBox_out_active.UseVisualStyleBackColor = True
        '
        'TextBox_vxod_delay_ext0
        '
        Me.TextBox_vxod_delay_ext0.Location = New System.Drawing.Point(116, 347)
        Me.TextBox_vxod_delay_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_delay_ext0.Name = "TextBox_vxod_delay_ext0"
        Me.TextBox_vxod_delay_ext0.Size = New System.Drawing.Size(OWNER_5_6_GROUP_W, 22)
        Me.TextBox_vxod_delay_ext0.TabIndex = 210
        '
        'CheckBox_vxod_proxodnoi_ext0
        '
        Me.CheckBox_vxod_proxodnoi_ext0.AutoSize = True
        Me.CheckBox_vxod_proxodnoi_ext0.Location = New System.Drawing.Point(424, 295)
        Me.CheckBox_vxod_proxodnoi_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_proxodnoi_ext0.Name = "CheckBox_vxod_proxodnoi_ext0"
        Me.CheckBox_vxod_proxodnoi_ext0.Size = New System.Drawing.Size(DS1820_7_8_T_NAGREV_W, 20)
        Me.CheckBox_vxod_proxodnoi_ext0.TabIndex = 209
        Me.CheckBox_vxod_proxodnoi_ext0.Text = "режим датчика ""ПРОХОДНОЙ"""
        Me.CheckBox_vxod_proxodnoi_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_kz_obriv_24h_ext0
        '
        Me.CheckBox_kz_obriv_24h_ext0.AutoSize = True
        Me.CheckBox_kz_obriv_24h_ext0.Location = New System.Drawing.Point(DS1820_8_W4, 75)
        Me.CheckBox_kz_obriv_24h_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_kz_obriv_24h_ext0.Name = "CheckBox_kz_obriv_24h_ext0"
        Me.CheckBox_kz_obriv_24h_ext0.Size = New System.Drawing.Size(330, 20)
        Me.CheckBox_kz_obriv_24h_ext0.TabIndex = 208
        Me.CheckBox_kz_obriv_24h_ext0.Text = "круглосуточный контроль КЗ, ОБРЫВ шлейфа"
        Me.CheckBox_kz_obriv_24h_ext0.UseVisualStyleBackColor = True
        Me.CheckBox_kz_obriv_24h_ext0.Visible = False
        '
        'Label_vxod_mode_ext0
        '
        Me.Label_vxod_mode_ext0.AutoSize = True
        Me.Label_vxod_mode_ext0.Location = New System.Drawing.Point(23, 220)
        Me.Label_vxod_mode_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_mode_ext0.Name = "Label_vxod_mode_ext0"
        Me.Label_vxod_mode_ext0.Size = New System.Drawing.Size(97, 16)
        Me.Label_vxod_mode_ext0.TabIndex = 207
        Me.Label_vxod_mode_ext0.Text = "Режим входа: "
        Me.Label_vxod_mode_ext0.Visible = False
        '
        'ComboBox_vxod_mode_ext0
        '
        Me.ComboBox_vxod_mode_ext0.FormattingEnabled = True
        Me.ComboBox_vxod_mode_ext0.Items.AddRange(New Object() {"охранный", "резерв", "вкл/выкл охраны - постановка при переходе входа в НОРМА", "вкл/выкл охраны - постановка при переходе входа в НАРУШЕНО", "вкл/выкл охраны - импульсный режим"})
        Me.ComboBox_vxod_mode_ext0.Location = New System.Drawing.Point(137, 217)
        Me.ComboBox_vxod_mode_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_vxod_mode_ext0.Name = "ComboBox_vxod_mode_ext0"
        Me.ComboBox_vxod_mode_ext0.Size = New System.Drawing.Size(564, 24)
        Me.ComboBox_vxod_mode_ext0.TabIndex = 206
        Me.ComboBox_vxod_mode_ext0.Visible = False
        '
        'ComboBox_vxod_type_ext0
        '
        Me.ComboBox_vxod_type_ext0.FormattingEnabled = True
        Me.ComboBox_vxod_type_ext0.Items.AddRange(New Object() {"простой (без резистора)", "классический охранный (резистор 3кОм)", "параметрический охранный (резисторы 3кОм и 2кОм)", "резерв"})
        Me.ComboBox_vxod_type_ext0.Location = New System.Drawing.Point(DS1820_8_W4, TERMO_DS1820_1_EVENT)
    End Sub

End Class
