Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Label_output_len.Text = "Длина импульса: "
        '
        'CheckBox_output_state
        '
        CheckBox_output_state.AutoSize = True
        CheckBox_output_state.Location = New System.Drawing.Point(745, 70)
        CheckBox_output_state.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_output_state.Name = "CheckBox_output_state"
        CheckBox_output_state.Size = New System.Drawing.Size(83, 20)
        CheckBox_output_state.TabIndex = 31
        CheckBox_output_state.Text = "активен"
        CheckBox_output_state.UseVisualStyleBackColor = True
        CheckBox_output_state.Visible = False
        '
        'Label_output_state
        '
        Label_output_state.AutoSize = True
        Label_output_state.Location = New System.Drawing.Point(536, 71)
        Label_output_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_output_state.Name = "Label_output_state"
        Label_output_state.Size = New System.Drawing.Size(RADIO_13_14_GROUP_W, 16)
        Label_output_state.TabIndex = 30
        Label_output_state.Text = "Текущее состояние выхода:"
        Label_output_state.Visible = False
        '
        'Label_output_function
        '
        Label_output_function.AutoSize = True
        Label_output_function.Location = New System.Drawing.Point(53, 42)
        Label_output_function.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_output_function.Name = "Label_output_function"
        Label_output_function.Size = New System.Drawing.Size(145, 16)
        Label_output_function.TabIndex = TAMPER_KB1_NORMA_EVENT
        Label_output_function.Text = "Назначение выхода: "
        '
        'ComboBox_out_function
        '
        ComboBox_out_function.FormattingEnabled = True
        ComboBox_out_function.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "индикация текущего состояния проводных входов", "СИРЕНА", "СВЕТОДИОД", "имитация присутствия при включенной охране ГРУПП", "индикация задержки тревоги и/или постановки на охрану"})
        ComboBox_out_function.Location = New System.Drawing.Point(211, 38)
        ComboBox_out_function.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_out_function.Name = "ComboBox_out_function"
        ComboBox_out_function.Size = New System.Drawing.Size(461, 24)
        ComboBox_out_function.TabIndex = TAMPER_KB1_ALARM_EVENT
        '
        'Label_output
        '
        Label_output.AutoSize = True
        Label_output.Location = New System.Drawing.Point(76, 0)
        Label_output.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_output.Name = "Label_output"
        Label_output.Size = New System.Drawing.Size(46, 16)
        Label_output.TabIndex = 0
        Label_output.Text = "выход"
        '
        'TabPage_IButton
        '
        TabPage_IButton.Controls.Add(CheckBox_ibutton_multimode)
        TabPage_IButton.Controls.Add(ComboBox_ibutton_out)
        TabPage_IButton.Controls.Add(Label_ibutton_out)
        TabPage_IButton.Controls.Add(TextBox_ibutton_name)
        TabPage_IButton.Controls.Add(Label_ibutton_name)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr8)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr7)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr6)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr5)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr4)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr3)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr2)
        TabPage_IButton.Controls.Add(CheckBox_IButton_gr1)
        TabPage_IButton.Controls.Add(Label_IButton_gr)
        TabPage_IButton.Controls.Add(TextBox_IButton_code)
        TabPage_IButton.Controls.Add(Label_IButton_code)
        TabPage_IButton.Controls.Add(Label_IButton)
        TabPage_IButton.Location = New System.Drawing.Point(46, 4)
        TabPage_IButton.Margin = New System.Windows.Forms.Padding(4)
        TabPage_IButton.Name = "TabPage_IButton"
        TabPage_IButton.Size = New System.Drawing.Size(865, 632)
        TabPage_IButton.TabIndex = 3
        TabPage_IButton.UseVisualStyleBackColor = True
        '
        'CheckBox_ibutton_multimode
        '
        CheckBox_ibutton_multimode.AutoSize = True
        CheckBox_ibutton_multimode.Location = New System.Drawing.Point(57, 213)
        CheckBox_ibutton_multimode.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_ibutton_multimode.Name = "CheckBox_ibutton_multimode"
        CheckBox_ibutton_multimode.Size = New System.Drawing.Size(318, 20)
        CheckBox_ibutton_multimode.TabIndex = 144
        CheckBox_ibutton_multimode.Text = "раздельное управление охраной и выходом"
        CheckBox_ibutton_multimode.UseVisualStyleBackColor = True
        '
        'ComboBox_ibutton_out
        '
        ComboBox_ibutton_out.FormattingEnabled = True
        ComboBox_ibutton_out.Items.AddRange(New Object() {"выключено", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        ComboBox_ibutton_out.Location = New System.Drawing.Point(221, 167)
        ComboBox_ibutton_out.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_ibutton_out.Name = "ComboBox_ibutton_out"
        ComboBox_ibutton_out.Size = New System.Drawing.Size(116, 24)
        ComboBox_ibutton_out.TabIndex = 143
        '
        'Label_ibutton_out
        '
        Label_ibutton_out.AutoSize = True
        Label_ibutton_out.Location = New System.Drawing.Point(53, IBUTTON_7_8_GROUP_W)
        Label_ibutton_out.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_ibutton_out.Name = "Label_ibutton_out"
        Label_ibutton_out.Size = New System.Drawing.Size(150, 16)
        Label_ibutton_out.TabIndex = 142
        Label_ibutton_out.Text = "Управление выходом:"
        Label_ibutton_out.UseMnemonic = False
        '
        'TextBox_ibutton_name
        '
        TextBox_ibutton_name.Location = New System.Drawing.Point(311, OWNER8_PHONE_W2)
        TextBox_ibutton_name.Margin = New System.Windows.Forms.Padding(4)
        TextBox_ibutton_name.Name = "TextBox_ibutton_name"
        TextBox_ibutton_name.Size = New System.Drawing.Size(301, 22)
        TextBox_ibutton_name.TabIndex = MODE_FLAGS_W
        '
        'Label_ibutton_name
        '
        Label_ibutton_name.AutoSize = True
        Label_ibutton_name.Location = New System.Drawing.Point(307, 38)
        Label_ibutton_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_ibutton_name.Name = "Label_ibutton_name"
        Label_ibutton_name.Size = New System.Drawing.Size(387, 16)
        Label_ibutton_name.TabIndex = PIN_CODE_W2
        Label_ibutton_name.Text = "Названия ключа в sms-оповещении при ВКЛ/ВЫКЛ охраны"
        '
        'CheckBox_IButton_gr8
        '
        CheckBox_IButton_gr8.AutoSize = True
        CheckBox_IButton_gr8.Location = New System.Drawing.Point(412, 127)
        CheckBox_IButton_gr8.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr8.Name = "CheckBox_IButton_gr8"
        CheckBox_IButton_gr8.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr8.TabIndex = 22
        CheckBox_IButton_gr8.Text = "8"
        CheckBox_IButton_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr7
        '
        CheckBox_IButton_gr7.AutoSize = True
        CheckBox_IButton_gr7.Location = New System.Drawing.Point(361, 127)
        CheckBox_IButton_gr7.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr7.Name = "CheckBox_IButton_gr7"
        CheckBox_IButton_gr7.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr7.TabIndex = 21
        CheckBox_IButton_gr7.Text = "7"
        CheckBox_IButton_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr6
        '
        CheckBox_IButton_gr6.AutoSize = True
        CheckBox_IButton_gr6.Location = New System.Drawing.Point(311, 127)
        CheckBox_IButton_gr6.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr6.Name = "CheckBox_IButton_gr6"
        CheckBox_IButton_gr6.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr6.TabIndex = 20
        CheckBox_IButton_gr6.Text = "6"
        CheckBox_IButton_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr5
        '
        CheckBox_IButton_gr5.AutoSize = True
        CheckBox_IButton_gr5.Location = New System.Drawing.Point(260, 127)
        CheckBox_IButton_gr5.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr5.Name = "CheckBox_IButton_gr5"
        CheckBox_IButton_gr5.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr5.TabIndex = 19
        CheckBox_IButton_gr5.Text = "5"
        CheckBox_IButton_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr4
        '
        CheckBox_IButton_gr4.AutoSize = True
        CheckBox_IButton_gr4.Location = New System.Drawing.Point(209, 127)
        CheckBox_IButton_gr4.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr4.Name = "CheckBox_IButton_gr4"
        CheckBox_IButton_gr4.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr4.TabIndex = 18
        CheckBox_IButton_gr4.Text = "4"
        CheckBox_IButton_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr3
        '
        CheckBox_IButton_gr3.AutoSize = True
        CheckBox_IButton_gr3.Location = New System.Drawing.Point(159, 127)
        CheckBox_IButton_gr3.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr3.Name = "CheckBox_IButton_gr3"
        CheckBox_IButton_gr3.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr3.TabIndex = 17
        CheckBox_IButton_gr3.Text = "3"
        CheckBox_IButton_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr2
        '
        CheckBox_IButton_gr2.AutoSize = True
        CheckBox_IButton_gr2.Location = New System.Drawing.Point(108, 127)
        CheckBox_IButton_gr2.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr2.Name = "CheckBox_IButton_gr2"
        CheckBox_IButton_gr2.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr2.TabIndex = 16
        CheckBox_IButton_gr2.Text = "2"
        CheckBox_IButton_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_IButton_gr1
        '
        CheckBox_IButton_gr1.AutoSize = True
        CheckBox_IButton_gr1.Location = New System.Drawing.Point(57, 127)
        CheckBox_IButton_gr1.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_IButton_gr1.Name = "CheckBox_IButton_gr1"
        CheckBox_IButton_gr1.Size = New System.Drawing.Size(36, 20)
        CheckBox_IButton_gr1.TabIndex = 15
        CheckBox_IButton_gr1.Text = "1"
        CheckBox_IButton_gr1.UseVisualStyleBackColor = True
        '
        'Label_IButton_gr
        '
        Label_IButton_gr.AutoSize = True
        Label_IButton_gr.Location = New System.Drawing.Point(53, 107)
        Label_IButton_gr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_IButton_gr.Name = "Label_IButton_gr"
        Label_IButton_gr.Size = New System.Drawing.Size(379, 16)
        Label_IButton_gr.TabIndex = 14
        Label_IButton_gr.Text = "Доступ к охранным группам ( постановка/снятие охраны)"
        '
        'TextBox_IButton_code
        '
        TextBox_IButton_code.Location = New System.Drawing.Point(57, OWNER8_PHONE_W2)
        TextBox_IButton_code.Margin = New System.Windows.Forms.Padding(4)
        TextBox_IButton_code.Name = "TextBox_IButton_code"
        TextBox_IButton_code.Size = New System.Drawing.Size(203, 22)
        TextBox_IButton_code.TabIndex = 13
        '
        'Label_IButton_code
        '
        Label_IButton_code.AutoSize = True
        Label_IButton_code.Location = New System.Drawing.Point(53, 38)
        Label_IButton_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_IButton_code.Name = "Label_IButton_code"
        Label_IButton_code.Size = New System.Drawing.Size(75, 16)
        Label_IButton_code.TabIndex = 12
        Label_IButton_code.Text = "Код ключа"
        '
        'Label_IButton
        '
        Label_IButton.AutoSize = True
        Label_IButton.Location = New System.Drawing.Point(76, 0)
        Label_IButton.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_IButton.Name = "Label_IButton"
        Label_IButton.Size = New System.Drawing.Size(275, 16)
        Label_IButton.TabIndex = 0
        Label_IButton.Text = "Настройки ключей IButton (Touch-Memory)"
        '
        'TabPage_radio
        '
        TabPage_radio.Controls.Add(ComboBox_radio_ohlazhdenie)
        TabPage_radio.Controls.Add(CheckBox_radio_proxodnoi)
        TabPage_radio.Controls.Add(ComboBox_radio_out)
        TabPage_radio.Controls.Add(Label_radio_out)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr8)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr7)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr6)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr5)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr4)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr3)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr2)
        TabPage_radio.Controls.Add(CheckBox_brelok_home_gr1)
        TabPage_radio.Controls.Add(Label_brelok_home)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr8)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr7)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr6)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr5)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr4)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr3)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr2)
        TabPage_radio.Controls.Add(CheckBox_brelok_disarm_gr1)
        TabPage_radio.Controls.Add(Label_brelok_Disarm)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr8)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr7)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr6)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr5)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr4)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr3)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr2)
        TabPage_radio.Controls.Add(CheckBox_brelok_arm_gr1)
        TabPage_radio.Controls.Add(Label_brelok_Arm)
        TabPage_radio.Controls.Add(Label_radio_type)
        TabPage_radio.Controls.Add(TextBox_radio_hyst)
        TabPage_radio.Controls.Add(Label_radio_hyst)
        TabPage_radio.Controls.Add(CheckBox_ring_radio)
        TabPage_radio.Controls.Add(CheckBox_sms_radio)
        TabPage_radio.Controls.Add(TextBox_radio_timeout)
        TabPage_radio.Controls.Add(Label_radio_timeout)
        TabPage_radio.Controls.Add(TextBox_radio_Tn)
        TabPage_radio.Controls.Add(Label_radio_Tn)
        TabPage_radio.Controls.Add(TextBox_radio_Tmax)
        TabPage_radio.Controls.Add(Label_radio_Tmax)
        TabPage_radio.Controls.Add(TextBox_radio_Tmin)
        TabPage_radio.Controls.Add(Label_radio_Tmin)
        TabPage_radio.Controls.Add(TextBox_radio_code)
        TabPage_radio.Controls.Add(Label_radio_code)
        TabPage_radio.Controls.Add(TextBox_radio_name)
        TabPage_radio.Controls.Add(Label_radio_name)
        TabPage_radio.Controls.Add(Label_radio_delay)
        TabPage_radio.Controls.Add(ComboBox_radio_delay)
        TabPage_radio.Controls.Add(CheckBox_radio_24h)
        TabPage_radio.Controls.Add(CheckBox_radio_silent)
        TabPage_radio.Controls.Add(CheckBox_radio_gr8)
        TabPage_radio.Controls.Add(CheckBox_radio_gr7)
        TabPage_radio.Controls.Add(CheckBox_radio_gr6)
        TabPage_radio.Controls.Add(CheckBox_radio_gr5)
        TabPage_radio.Controls.Add(CheckBox_radio_gr4)
        TabPage_radio.Controls.Add(CheckBox_radio_gr3)
        TabPage_radio.Controls.Add(CheckBox_radio_gr2)
        TabPage_radio.Controls.Add(CheckBox_radio_gr1)
        TabPage_radio.Controls.Add(Label_radio_gr)
        TabPage_radio.Controls.Add(Label_radio)
        TabPage_radio.Location = New System.Drawing.Point(46, 4)
        TabPage_radio.Margin = New System.Windows.Forms.Padding(4)
        TabPage_radio.Name = "TabPage_radio"
        TabPage_radio.Size = New System.Drawing.Size(865, 632)
        TabPage_radio.TabIndex = 4
        TabPage_radio.UseVisualStyleBackColor = True
        '
        'ComboBox_radio_ohlazhdenie
        '
        ComboBox_radio_ohlazhdenie.FormattingEnabled = True
        ComboBox_radio_ohlazhdenie.Items.AddRange(New Object() {"нагрев", "охлаждение"})
        ComboBox_radio_ohlazhdenie.Location = New System.Drawing.Point(705, 334)
        ComboBox_radio_ohlazhdenie.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_radio_ohlazhdenie.Name = "ComboBox_radio_ohlazhdenie"
        ComboBox_radio_ohlazhdenie.Size = New System.Drawing.Size(136, 24)
        ComboBox_radio_ohlazhdenie.TabIndex = 143
        '
        'CheckBox_radio_proxodnoi
        '
        CheckBox_radio_proxodnoi.AutoSize = True
        CheckBox_radio_proxodnoi.Location = New System.Drawing.Point(393, DS1820_5_6_GROUP_W)
        CheckBox_radio_proxodnoi.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_proxodnoi.Name = "CheckBox_radio_proxodnoi"
        CheckBox_radio_proxodnoi.Size = New System.Drawing.Size(DS1820_7_8_T_NAGREV_W, 20)
        CheckBox_radio_proxodnoi.TabIndex = 142
        CheckBox_radio_proxodnoi.Text = "режим датчика ""ПРОХОДНОЙ"""
        CheckBox_radio_proxodnoi.UseVisualStyleBackColor = True
        '
        'ComboBox_radio_out
        '
        ComboBox_radio_out.FormattingEnabled = True
        ComboBox_radio_out.Items.AddRange(New Object() {"авто", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        ComboBox_radio_out.Location = New System.Drawing.Point(580, 334)
        ComboBox_radio_out.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_radio_out.Name = "ComboBox_radio_out"
        ComboBox_radio_out.Size = New System.Drawing.Size(116, 24)
        ComboBox_radio_out.TabIndex = 141
        '
        'Label_radio_out
        '
        Label_radio_out.AutoSize = True
        Label_radio_out.Location = New System.Drawing.Point(377, 337)
        Label_radio_out.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_out.Name = "Label_radio_out"
        Label_radio_out.Size = New System.Drawing.Size(RADIO_7_8_GROUP_W, 16)
        Label_radio_out.TabIndex = 140
        Label_radio_out.Text = "Выход термостатирования:"
        Label_radio_out.UseMnemonic = False
        '
        'CheckBox_brelok_home_gr8
        '
        CheckBox_brelok_home_gr8.AutoSize = True
        CheckBox_brelok_home_gr8.Location = New System.Drawing.Point(412, 503)
        CheckBox_brelok_home_gr8.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr8.Name = "CheckBox_brelok_home_gr8"
        CheckBox_brelok_home_gr8.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr8.TabIndex = 139
        CheckBox_brelok_home_gr8.Text = "8"
        CheckBox_brelok_home_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr7
        '
        CheckBox_brelok_home_gr7.AutoSize = True
        CheckBox_brelok_home_gr7.Location = New System.Drawing.Point(361, 503)
        CheckBox_brelok_home_gr7.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr7.Name = "CheckBox_brelok_home_gr7"
        CheckBox_brelok_home_gr7.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr7.TabIndex = 138
        CheckBox_brelok_home_gr7.Text = "7"
        CheckBox_brelok_home_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr6
        '
        CheckBox_brelok_home_gr6.AutoSize = True
        CheckBox_brelok_home_gr6.Location = New System.Drawing.Point(311, 503)
        CheckBox_brelok_home_gr6.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr6.Name = "CheckBox_brelok_home_gr6"
        CheckBox_brelok_home_gr6.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr6.TabIndex = 137
        CheckBox_brelok_home_gr6.Text = "6"
        CheckBox_brelok_home_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr5
        '
        CheckBox_brelok_home_gr5.AutoSize = True
        CheckBox_brelok_home_gr5.Location = New System.Drawing.Point(260, 503)
        CheckBox_brelok_home_gr5.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr5.Name = "CheckBox_brelok_home_gr5"
        CheckBox_brelok_home_gr5.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr5.TabIndex = 136
        CheckBox_brelok_home_gr5.Text = "5"
        CheckBox_brelok_home_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr4
        '
        CheckBox_brelok_home_gr4.AutoSize = True
        CheckBox_brelok_home_gr4.Location = New System.Drawing.Point(209, 503)
        CheckBox_brelok_home_gr4.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr4.Name = "CheckBox_brelok_home_gr4"
        CheckBox_brelok_home_gr4.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr4.TabIndex = 135
        CheckBox_brelok_home_gr4.Text = "4"
        CheckBox_brelok_home_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr3
        '
        CheckBox_brelok_home_gr3.AutoSize = True
        CheckBox_brelok_home_gr3.Location = New System.Drawing.Point(159, 503)
        CheckBox_brelok_home_gr3.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr3.Name = "CheckBox_brelok_home_gr3"
        CheckBox_brelok_home_gr3.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr3.TabIndex = 134
        CheckBox_brelok_home_gr3.Text = "3"
        CheckBox_brelok_home_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr2
        '
        CheckBox_brelok_home_gr2.AutoSize = True
        CheckBox_brelok_home_gr2.Location = New System.Drawing.Point(108, 503)
        CheckBox_brelok_home_gr2.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr2.Name = "CheckBox_brelok_home_gr2"
        CheckBox_brelok_home_gr2.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr2.TabIndex = 133
        CheckBox_brelok_home_gr2.Text = "2"
        CheckBox_brelok_home_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_home_gr1
        '
        CheckBox_brelok_home_gr1.AutoSize = True
        CheckBox_brelok_home_gr1.Location = New System.Drawing.Point(57, 503)
        CheckBox_brelok_home_gr1.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_home_gr1.Name = "CheckBox_brelok_home_gr1"
        CheckBox_brelok_home_gr1.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_home_gr1.TabIndex = 132
        CheckBox_brelok_home_gr1.Text = "1"
        CheckBox_brelok_home_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_home
        '
        Label_brelok_home.AutoSize = True
        Label_brelok_home.Location = New System.Drawing.Point(53, 484)
        Label_brelok_home.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_brelok_home.Name = "Label_brelok_home"
        Label_brelok_home.Size = New System.Drawing.Size(398, 16)
        Label_brelok_home.TabIndex = 131
        Label_brelok_home.Text = "Группы для постановки на охрану кнопкой брелока ""Домик"""
        '
        'CheckBox_brelok_disarm_gr8
        '
        CheckBox_brelok_disarm_gr8.AutoSize = True
        CheckBox_brelok_disarm_gr8.Location = New System.Drawing.Point(412, 458)
        CheckBox_brelok_disarm_gr8.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr8.Name = "CheckBox_brelok_disarm_gr8"
        CheckBox_brelok_disarm_gr8.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr8.TabIndex = 130
        CheckBox_brelok_disarm_gr8.Text = "8"
        CheckBox_brelok_disarm_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr7
        '
        CheckBox_brelok_disarm_gr7.AutoSize = True
        CheckBox_brelok_disarm_gr7.Location = New System.Drawing.Point(361, 458)
        CheckBox_brelok_disarm_gr7.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr7.Name = "CheckBox_brelok_disarm_gr7"
        CheckBox_brelok_disarm_gr7.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr7.TabIndex = 129
        CheckBox_brelok_disarm_gr7.Text = "7"
        CheckBox_brelok_disarm_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr6
        '
        CheckBox_brelok_disarm_gr6.AutoSize = True
        CheckBox_brelok_disarm_gr6.Location = New System.Drawing.Point(311, 458)
        CheckBox_brelok_disarm_gr6.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr6.Name = "CheckBox_brelok_disarm_gr6"
        CheckBox_brelok_disarm_gr6.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr6.TabIndex = 128
        CheckBox_brelok_disarm_gr6.Text = "6"
        CheckBox_brelok_disarm_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr5
        '
        CheckBox_brelok_disarm_gr5.AutoSize = True
        CheckBox_brelok_disarm_gr5.Location = New System.Drawing.Point(260, 458)
        CheckBox_brelok_disarm_gr5.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr5.Name = "CheckBox_brelok_disarm_gr5"
        CheckBox_brelok_disarm_gr5.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr5.TabIndex = 127
        CheckBox_brelok_disarm_gr5.Text = "5"
        CheckBox_brelok_disarm_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr4
        '
        CheckBox_brelok_disarm_gr4.AutoSize = True
        CheckBox_brelok_disarm_gr4.Location = New System.Drawing.Point(209, 458)
        CheckBox_brelok_disarm_gr4.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr4.Name = "CheckBox_brelok_disarm_gr4"
        CheckBox_brelok_disarm_gr4.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr4.TabIndex = 126
        CheckBox_brelok_disarm_gr4.Text = "4"
        CheckBox_brelok_disarm_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr3
        '
        CheckBox_brelok_disarm_gr3.AutoSize = True
        CheckBox_brelok_disarm_gr3.Location = New System.Drawing.Point(159, 458)
        CheckBox_brelok_disarm_gr3.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr3.Name = "CheckBox_brelok_disarm_gr3"
        CheckBox_brelok_disarm_gr3.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr3.TabIndex = 125
        CheckBox_brelok_disarm_gr3.Text = "3"
        CheckBox_brelok_disarm_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr2
        '
        CheckBox_brelok_disarm_gr2.AutoSize = True
        CheckBox_brelok_disarm_gr2.Location = New System.Drawing.Point(108, 458)
        CheckBox_brelok_disarm_gr2.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr2.Name = "CheckBox_brelok_disarm_gr2"
        CheckBox_brelok_disarm_gr2.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr2.TabIndex = 124
        CheckBox_brelok_disarm_gr2.Text = "2"
        CheckBox_brelok_disarm_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_disarm_gr1
        '
        CheckBox_brelok_disarm_gr1.AutoSize = True
        CheckBox_brelok_disarm_gr1.Location = New System.Drawing.Point(57, 458)
        CheckBox_brelok_disarm_gr1.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_disarm_gr1.Name = "CheckBox_brelok_disarm_gr1"
        CheckBox_brelok_disarm_gr1.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_disarm_gr1.TabIndex = 123
        CheckBox_brelok_disarm_gr1.Text = "1"
        CheckBox_brelok_disarm_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_Disarm
        '
        Label_brelok_Disarm.AutoSize = True
        Label_brelok_Disarm.Location = New System.Drawing.Point(53, 438)
        Label_brelok_Disarm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_brelok_Disarm.Name = "Label_brelok_Disarm"
        Label_brelok_Disarm.Size = New System.Drawing.Size(424, 16)
        Label_brelok_Disarm.TabIndex = 122
        Label_brelok_Disarm.Text = "Группы для снятия с охраны кнопкой брелока ""Открытый замок"""
        '
        'CheckBox_brelok_arm_gr8
        '
        CheckBox_brelok_arm_gr8.AutoSize = True
        CheckBox_brelok_arm_gr8.Location = New System.Drawing.Point(412, 416)
        CheckBox_brelok_arm_gr8.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr8.Name = "CheckBox_brelok_arm_gr8"
        CheckBox_brelok_arm_gr8.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr8.TabIndex = 121
        CheckBox_brelok_arm_gr8.Text = "8"
        CheckBox_brelok_arm_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr7
        '
        CheckBox_brelok_arm_gr7.AutoSize = True
        CheckBox_brelok_arm_gr7.Location = New System.Drawing.Point(361, 416)
        CheckBox_brelok_arm_gr7.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr7.Name = "CheckBox_brelok_arm_gr7"
        CheckBox_brelok_arm_gr7.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr7.TabIndex = 120
        CheckBox_brelok_arm_gr7.Text = "7"
        CheckBox_brelok_arm_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr6
        '
        CheckBox_brelok_arm_gr6.AutoSize = True
        CheckBox_brelok_arm_gr6.Location = New System.Drawing.Point(311, 416)
        CheckBox_brelok_arm_gr6.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr6.Name = "CheckBox_brelok_arm_gr6"
        CheckBox_brelok_arm_gr6.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr6.TabIndex = 119
        CheckBox_brelok_arm_gr6.Text = "6"
        CheckBox_brelok_arm_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr5
        '
        CheckBox_brelok_arm_gr5.AutoSize = True
        CheckBox_brelok_arm_gr5.Location = New System.Drawing.Point(260, 416)
        CheckBox_brelok_arm_gr5.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr5.Name = "CheckBox_brelok_arm_gr5"
        CheckBox_brelok_arm_gr5.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr5.TabIndex = 118
        CheckBox_brelok_arm_gr5.Text = "5"
        CheckBox_brelok_arm_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr4
        '
        CheckBox_brelok_arm_gr4.AutoSize = True
        CheckBox_brelok_arm_gr4.Location = New System.Drawing.Point(209, 416)
        CheckBox_brelok_arm_gr4.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr4.Name = "CheckBox_brelok_arm_gr4"
        CheckBox_brelok_arm_gr4.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr4.TabIndex = 117
        CheckBox_brelok_arm_gr4.Text = "4"
        CheckBox_brelok_arm_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr3
        '
        CheckBox_brelok_arm_gr3.AutoSize = True
        CheckBox_brelok_arm_gr3.Location = New System.Drawing.Point(159, 416)
        CheckBox_brelok_arm_gr3.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr3.Name = "CheckBox_brelok_arm_gr3"
        CheckBox_brelok_arm_gr3.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr3.TabIndex = 116
        CheckBox_brelok_arm_gr3.Text = "3"
        CheckBox_brelok_arm_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr2
        '
        CheckBox_brelok_arm_gr2.AutoSize = True
        CheckBox_brelok_arm_gr2.Location = New System.Drawing.Point(108, 416)
        CheckBox_brelok_arm_gr2.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr2.Name = "CheckBox_brelok_arm_gr2"
        CheckBox_brelok_arm_gr2.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr2.TabIndex = 115
        CheckBox_brelok_arm_gr2.Text = "2"
        CheckBox_brelok_arm_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_brelok_arm_gr1
        '
        CheckBox_brelok_arm_gr1.AutoSize = True
        CheckBox_brelok_arm_gr1.Location = New System.Drawing.Point(57, 416)
        CheckBox_brelok_arm_gr1.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_brelok_arm_gr1.Name = "CheckBox_brelok_arm_gr1"
        CheckBox_brelok_arm_gr1.Size = New System.Drawing.Size(36, 20)
        CheckBox_brelok_arm_gr1.TabIndex = 114
        CheckBox_brelok_arm_gr1.Text = "1"
        CheckBox_brelok_arm_gr1.UseVisualStyleBackColor = True
        '
        'Label_brelok_Arm
        '
        Label_brelok_Arm.AutoSize = True
        Label_brelok_Arm.Location = New System.Drawing.Point(53, 396)
        Label_brelok_Arm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_brelok_Arm.Name = "Label_brelok_Arm"
        Label_brelok_Arm.Size = New System.Drawing.Size(465, 16)
        Label_brelok_Arm.TabIndex = 113
        Label_brelok_Arm.Text = "Группы для постановки на охрану кнопкой брелока ""Закрытый замок"""
        '
        'Label_radio_type
        '
        Label_radio_type.AutoSize = True
        Label_radio_type.Location = New System.Drawing.Point(344, 33)
        Label_radio_type.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_type.Name = "Label_radio_type"
        Label_radio_type.Size = New System.Drawing.Size(DS1820_LOOP, 16)
        Label_radio_type.TabIndex = 112
        Label_radio_type.Text = "тип датчика:"
        '
        'TextBox_radio_hyst
        '
        TextBox_radio_hyst.Location = New System.Drawing.Point(RADIO_7_8_PARAMETER_W, 363)
        TextBox_radio_hyst.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_hyst.Name = "TextBox_radio_hyst"
        TextBox_radio_hyst.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_radio_hyst.TabIndex = 111
        '
        'Label_radio_hyst
        '
        Label_radio_hyst.AutoSize = True
        Label_radio_hyst.Location = New System.Drawing.Point(53, 367)
        Label_radio_hyst.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_hyst.Name = "Label_radio_hyst"
        Label_radio_hyst.Size = New System.Drawing.Size(DS1820_7_8_GROUP_W, 16)
        Label_radio_hyst.TabIndex = 110
        Label_radio_hyst.Text = "Гистерезис температуры:"
        Label_radio_hyst.UseMnemonic = False
        '
        'CheckBox_ring_radio
        '
        CheckBox_ring_radio.AutoSize = True
        CheckBox_ring_radio.Location = New System.Drawing.Point(485, IBUTTON_LOOP)
        CheckBox_ring_radio.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_ring_radio.Name = "CheckBox_ring_radio"
        CheckBox_ring_radio.Size = New System.Drawing.Size(77, 20)
        CheckBox_ring_radio.TabIndex = 109
        CheckBox_ring_radio.Text = "Звонок"
        CheckBox_ring_radio.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_radio
        '
        CheckBox_sms_radio.AutoSize = True
        CheckBox_sms_radio.Location = New System.Drawing.Point(400, IBUTTON_LOOP)
        CheckBox_sms_radio.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_sms_radio.Name = "CheckBox_sms_radio"
        CheckBox_sms_radio.Size = New System.Drawing.Size(OWNER8_PHONE_W2, 20)
        CheckBox_sms_radio.TabIndex = 108
        CheckBox_sms_radio.Text = "SMS"
        CheckBox_sms_radio.UseVisualStyleBackColor = True
        '
        'TextBox_radio_timeout
        '
        TextBox_radio_timeout.Location = New System.Drawing.Point(400, RADIO_5_6_T_NAGREV_W)
        TextBox_radio_timeout.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_timeout.Name = "TextBox_radio_timeout"
        TextBox_radio_timeout.Size = New System.Drawing.Size(OWNER_5_6_GROUP_W, 22)
        TextBox_radio_timeout.TabIndex = 107
        '
        'Label_radio_timeout
        '
        Label_radio_timeout.AutoSize = True
        Label_radio_timeout.Location = New System.Drawing.Point(313, RADIO_13_14_T_NAGREV_W)
        Label_radio_timeout.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_timeout.Name = "Label_radio_timeout"
        Label_radio_timeout.Size = New System.Drawing.Size(79, 16)
        Label_radio_timeout.TabIndex = 106
        Label_radio_timeout.Text = "Пауза ( с ): "
        '
        'TextBox_radio_Tn
        '
        TextBox_radio_Tn.Location = New System.Drawing.Point(324, 334)
        TextBox_radio_Tn.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_Tn.Name = "TextBox_radio_Tn"
        TextBox_radio_Tn.Size = New System.Drawing.Size(44, 22)
        TextBox_radio_Tn.TabIndex = 54
        '
        'Label_radio_Tn
        '
        Label_radio_Tn.AutoSize = True
        Label_radio_Tn.Location = New System.Drawing.Point(53, 337)
        Label_radio_Tn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_Tn.Name = "Label_radio_Tn"
        Label_radio_Tn.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Label_radio_Tn.TabIndex = 53
        Label_radio_Tn.Text = "Температура термостатирования Тн:"
        Label_radio_Tn.UseMnemonic = False
        '
        'TextBox_radio_Tmax
        '
        TextBox_radio_Tmax.Location = New System.Drawing.Point(300, 302)
        TextBox_radio_Tmax.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_Tmax.Name = "TextBox_radio_Tmax"
        TextBox_radio_Tmax.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_radio_Tmax.TabIndex = 52
        '
        'Label_radio_Tmax
        '
        Label_radio_Tmax.AutoSize = True
        Label_radio_Tmax.Location = New System.Drawing.Point(53, 305)
        Label_radio_Tmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_Tmax.Name = "Label_radio_Tmax"
        Label_radio_Tmax.Size = New System.Drawing.Size(DS1820_3_4_T_NAGREV_W, 16)
        Label_radio_Tmax.TabIndex = 51
        Label_radio_Tmax.Text = "Температура оповещения Тмакс:"
        Label_radio_Tmax.UseMnemonic = False
        '
        'TextBox_radio_Tmin
        '
        TextBox_radio_Tmin.Location = New System.Drawing.Point(300, 270)
        TextBox_radio_Tmin.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_Tmin.Name = "TextBox_radio_Tmin"
        TextBox_radio_Tmin.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_radio_Tmin.TabIndex = 50
        '
        'Label_radio_Tmin
        '
        Label_radio_Tmin.AutoSize = True
        Label_radio_Tmin.Location = New System.Drawing.Point(53, 273)
        Label_radio_Tmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_Tmin.Name = "Label_radio_Tmin"
        Label_radio_Tmin.Size = New System.Drawing.Size(219, 16)
        Label_radio_Tmin.TabIndex = 49
        Label_radio_Tmin.Text = "Температура оповещения Тмин:"
        Label_radio_Tmin.UseMnemonic = False
        '
        'TextBox_radio_code
        '
        TextBox_radio_code.Location = New System.Drawing.Point(197, 30)
        TextBox_radio_code.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_code.Name = "TextBox_radio_code"
        TextBox_radio_code.Size = New System.Drawing.Size(137, 22)
        TextBox_radio_code.TabIndex = 48
        '
        'Label_radio_code
        '
        Label_radio_code.AutoSize = True
        Label_radio_code.Location = New System.Drawing.Point(53, 33)
        Label_radio_code.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_code.Name = "Label_radio_code"
        Label_radio_code.Size = New System.Drawing.Size(131, 16)
        Label_radio_code.TabIndex = 47
        Label_radio_code.Text = "Код радиодатчика:"
        '
        'TextBox_radio_name
        '
        TextBox_radio_name.Location = New System.Drawing.Point(57, RADIO_LOOP)
        TextBox_radio_name.Margin = New System.Windows.Forms.Padding(4)
        TextBox_radio_name.Name = "TextBox_radio_name"
        TextBox_radio_name.Size = New System.Drawing.Size(301, 22)
        TextBox_radio_name.TabIndex = 46
        '
        'Label_radio_name
        '
        Label_radio_name.AutoSize = True
        Label_radio_name.Location = New System.Drawing.Point(53, 69)
        Label_radio_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_name.Name = "Label_radio_name"
        Label_radio_name.Size = New System.Drawing.Size(293, 16)
        Label_radio_name.TabIndex = 45
        Label_radio_name.Text = "Названия радиодатчика в sms-оповещении"
        '
        'Label_radio_delay
        '
        Label_radio_delay.AutoSize = True
        Label_radio_delay.Location = New System.Drawing.Point(53, RADIO_13_14_T_NAGREV_W)
        Label_radio_delay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_delay.Name = "Label_radio_delay"
        Label_radio_delay.Size = New System.Drawing.Size(134, 16)
        Label_radio_delay.TabIndex = 44
        Label_radio_delay.Text = "Задержка тревоги: "
        '
        'ComboBox_radio_delay
        '
        ComboBox_radio_delay.FormattingEnabled = True
        ComboBox_radio_delay.Items.AddRange(New Object() {"0 сек", "10 сек", "20 сек", "30 сек", "40 сек", "50 сек", "60 сек", "70 сек"})
        ComboBox_radio_delay.Location = New System.Drawing.Point(204, RADIO_5_6_T_NAGREV_W)
        ComboBox_radio_delay.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_radio_delay.Name = "ComboBox_radio_delay"
        ComboBox_radio_delay.Size = New System.Drawing.Size(73, 24)
        ComboBox_radio_delay.TabIndex = 43
        '
        'CheckBox_radio_24h
        '
        CheckBox_radio_24h.AutoSize = True
        CheckBox_radio_24h.Location = New System.Drawing.Point(57, 204)
        CheckBox_radio_24h.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_24h.Name = "CheckBox_radio_24h"
        CheckBox_radio_24h.Size = New System.Drawing.Size(270, 20)
        CheckBox_radio_24h.TabIndex = 42
        CheckBox_radio_24h.Text = "режим датчика ""КРУГЛОСУТОЧНЫЙ"""
        CheckBox_radio_24h.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_silent
        '
        CheckBox_radio_silent.AutoSize = True
        CheckBox_radio_silent.Location = New System.Drawing.Point(57, DS1820_5_6_GROUP_W)
        CheckBox_radio_silent.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_silent.Name = "CheckBox_radio_silent"
        CheckBox_radio_silent.Size = New System.Drawing.Size(RADIO_13_14_GROUP_W, 20)
        CheckBox_radio_silent.TabIndex = 41
        CheckBox_radio_silent.Text = "режим датчика ""ТИХИЙ"""
        CheckBox_radio_silent.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr8
        '
        CheckBox_radio_gr8.AutoSize = True
        CheckBox_radio_gr8.Location = New System.Drawing.Point(412, 146)
        CheckBox_radio_gr8.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr8.Name = "CheckBox_radio_gr8"
        CheckBox_radio_gr8.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr8.TabIndex = 40
        CheckBox_radio_gr8.Text = "8"
        CheckBox_radio_gr8.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr7
        '
        CheckBox_radio_gr7.AutoSize = True
        CheckBox_radio_gr7.Location = New System.Drawing.Point(361, 146)
        CheckBox_radio_gr7.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr7.Name = "CheckBox_radio_gr7"
        CheckBox_radio_gr7.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr7.TabIndex = 39
        CheckBox_radio_gr7.Text = "7"
        CheckBox_radio_gr7.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr6
        '
        CheckBox_radio_gr6.AutoSize = True
        CheckBox_radio_gr6.Location = New System.Drawing.Point(311, 146)
        CheckBox_radio_gr6.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr6.Name = "CheckBox_radio_gr6"
        CheckBox_radio_gr6.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr6.TabIndex = 38
        CheckBox_radio_gr6.Text = "6"
        CheckBox_radio_gr6.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr5
        '
        CheckBox_radio_gr5.AutoSize = True
        CheckBox_radio_gr5.Location = New System.Drawing.Point(260, 146)
        CheckBox_radio_gr5.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr5.Name = "CheckBox_radio_gr5"
        CheckBox_radio_gr5.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr5.TabIndex = 37
        CheckBox_radio_gr5.Text = "5"
        CheckBox_radio_gr5.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr4
        '
        CheckBox_radio_gr4.AutoSize = True
        CheckBox_radio_gr4.Location = New System.Drawing.Point(209, 146)
        CheckBox_radio_gr4.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr4.Name = "CheckBox_radio_gr4"
        CheckBox_radio_gr4.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr4.TabIndex = 36
        CheckBox_radio_gr4.Text = "4"
        CheckBox_radio_gr4.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr3
        '
        CheckBox_radio_gr3.AutoSize = True
        CheckBox_radio_gr3.Location = New System.Drawing.Point(159, 146)
        CheckBox_radio_gr3.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr3.Name = "CheckBox_radio_gr3"
        CheckBox_radio_gr3.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr3.TabIndex = 35
        CheckBox_radio_gr3.Text = "3"
        CheckBox_radio_gr3.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr2
        '
        CheckBox_radio_gr2.AutoSize = True
        CheckBox_radio_gr2.Location = New System.Drawing.Point(108, 146)
        CheckBox_radio_gr2.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr2.Name = "CheckBox_radio_gr2"
        CheckBox_radio_gr2.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr2.TabIndex = 34
        CheckBox_radio_gr2.Text = "2"
        CheckBox_radio_gr2.UseVisualStyleBackColor = True
        '
        'CheckBox_radio_gr1
        '
        CheckBox_radio_gr1.AutoSize = True
        CheckBox_radio_gr1.Location = New System.Drawing.Point(57, 146)
        CheckBox_radio_gr1.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_radio_gr1.Name = "CheckBox_radio_gr1"
        CheckBox_radio_gr1.Size = New System.Drawing.Size(36, 20)
        CheckBox_radio_gr1.TabIndex = 33
        CheckBox_radio_gr1.Text = "1"
        CheckBox_radio_gr1.UseVisualStyleBackColor = True
        '
        'Label_radio_gr
        '
        Label_radio_gr.AutoSize = True
        Label_radio_gr.Location = New System.Drawing.Point(53, 127)
        Label_radio_gr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio_gr.Name = "Label_radio_gr"
        Label_radio_gr.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Label_radio_gr.TabIndex = 32
        Label_radio_gr.Text = "Принадлежность к охранным группам"
        '
        'Label_radio
        '
        Label_radio.AutoSize = True
        Label_radio.Location = New System.Drawing.Point(76, 0)
        Label_radio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_radio.Name = "Label_radio"
        Label_radio.Size = New System.Drawing.Size(47, 16)
        Label_radio.TabIndex = 0
        Label_radio.Text = "радио"
        '
        'TabPage_DS1820
        '
        TabPage_DS1820.Controls.Add(ComboBox_ds1820_ohlazhdenie)
        TabPage_DS1820.Controls.Add(ComboBox_ds1820_out)
        TabPage_DS1820.Controls.Add(Label_ds1820_out)
        TabPage_DS1820.Controls.Add(TextBox_termo_hyst)
        TabPage_DS1820.Controls.Add(Label_termo_hyst)
        TabPage_DS1820.Controls.Add(CheckBox_termo_24h)
        TabPage_DS1820.Controls.Add(CheckBox_termo_silent)
        TabPage_DS1820.Controls.Add(TextBox_termo_Tn)
        TabPage_DS1820.Controls.Add(Label_termo_Tn)
        TabPage_DS1820.Controls.Add(TextBox_termo_Tmax)
        TabPage_DS1820.Controls.Add(Label_termo_Tmax)
        TabPage_DS1820.Controls.Add(TextBox_termo_Tmin)
        TabPage_DS1820.Controls.Add(Label_termo_Tmin)
        TabPage_DS1820.Controls.Add(TextBox_termo_code)
        TabPage_DS1820.Controls.Add(Label_termo_code)
        TabPage_DS1820.Controls.Add(TextBox_termo_name)
        TabPage_DS1820.Controls.Add(Label_termo_name)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr8)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr7)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr6)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr5)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr4)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr3)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr2)
        TabPage_DS1820.Controls.Add(CheckBox_termo_gr1)
        TabPage_DS1820.Controls.Add(Label10)
        TabPage_DS1820.Controls.Add(Label_DS1820)
        TabPage_DS1820.Location = New System.Drawing.Point(46, 4)
        TabPage_DS1820.Margin = New System.Windows.Forms.Padding(4)
        TabPage_DS1820.Name = "TabPage_DS1820"
        TabPage_DS1820.Size = New System.Drawing.Size(865, 632)
        TabPage_DS1820.TabIndex = 5
        TabPage_DS1820.UseVisualStyleBackColor = True
        '
        'ComboBox_ds1820_ohlazhdenie
        '
        ComboBox_ds1820_ohlazhdenie.FormattingEnabled = True
        ComboBox_ds1820_ohlazhdenie.Items.AddRange(New Object() {"нагрев", "охлаждение"})
        ComboBox_ds1820_ohlazhdenie.Location = New System.Drawing.Point(461, 279)
        ComboBox_ds1820_ohlazhdenie.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_ds1820_ohlazhdenie.Name = "ComboBox_ds1820_ohlazhdenie"
        ComboBox_ds1820_ohlazhdenie.Size = New System.Drawing.Size(116, 24)
        ComboBox_ds1820_ohlazhdenie.TabIndex = 144
        '
        'ComboBox_ds1820_out
        '
        ComboBox_ds1820_out.FormattingEnabled = True
        ComboBox_ds1820_out.Items.AddRange(New Object() {"авто", "выход-1", "выход-2", "выход-3", "выход-4", "выход-5", "выход-6", "выход-7", "выход-8"})
        ComboBox_ds1820_out.Location = New System.Drawing.Point(256, 279)
        ComboBox_ds1820_out.Margin = New System.Windows.Forms.Padding(4)
        ComboBox_ds1820_out.Name = "ComboBox_ds1820_out"
        ComboBox_ds1820_out.Size = New System.Drawing.Size(196, 24)
        ComboBox_ds1820_out.TabIndex = 115
        '
        'Label_ds1820_out
        '
        Label_ds1820_out.AutoSize = True
        Label_ds1820_out.Location = New System.Drawing.Point(53, 283)
        Label_ds1820_out.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_ds1820_out.Name = "Label_ds1820_out"
        Label_ds1820_out.Size = New System.Drawing.Size(RADIO_7_8_GROUP_W, 16)
        Label_ds1820_out.TabIndex = 114
        Label_ds1820_out.Text = "Выход термостатирования:"
        Label_ds1820_out.UseMnemonic = False
        '
        'TextBox_termo_hyst
        '
        TextBox_termo_hyst.Location = New System.Drawing.Point(RADIO_7_8_PARAMETER_W, 383)
        TextBox_termo_hyst.Margin = New System.Windows.Forms.Padding(4)
        TextBox_termo_hyst.Name = "TextBox_termo_hyst"
        TextBox_termo_hyst.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_termo_hyst.TabIndex = 113
        '
        'Label_termo_hyst
        '
        Label_termo_hyst.AutoSize = True
        Label_termo_hyst.Location = New System.Drawing.Point(53, 386)
        Label_termo_hyst.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_termo_hyst.Name = "Label_termo_hyst"
        Label_termo_hyst.Size = New System.Drawing.Size(DS1820_7_8_GROUP_W, 16)
        Label_termo_hyst.TabIndex = 112
        Label_termo_hyst.Text = "Гистерезис температуры:"
        Label_termo_hyst.UseMnemonic = False
        '
        'CheckBox_termo_24h
        '
        CheckBox_termo_24h.AutoSize = True
        CheckBox_termo_24h.Location = New System.Drawing.Point(57, 362)
        CheckBox_termo_24h.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_termo_24h.Name = "CheckBox_termo_24h"
        CheckBox_termo_24h.Size = New System.Drawing.Size(213, 20)
        CheckBox_termo_24h.TabIndex = 75
        CheckBox_termo_24h.Text = """КРУГЛОСУТОЧНЫЙ"" режим"
        CheckBox_termo_24h.UseVisualStyleBackColor = True
        '
        'CheckBox_termo_silent
        '
        CheckBox_termo_silent.AutoSize = True
        CheckBox_termo_silent.Location = New System.Drawing.Point(57, 334)
        CheckBox_termo_silent.Margin = New System.Windows.Forms.Padding(4)
        CheckBox_termo_silent.Name = "CheckBox_termo_silent"
        CheckBox_termo_silent.Size = New System.Drawing.Size(131, 20)
        CheckBox_termo_silent.TabIndex = 74
        CheckBox_termo_silent.Text = """ТИХИЙ"" режим"
        CheckBox_termo_silent.UseVisualStyleBackColor = True
        '
        'TextBox_termo_Tn
        '
        TextBox_termo_Tn.Location = New System.Drawing.Point(324, RADIO_15_16_PARAMETER_W)
        TextBox_termo_Tn.Margin = New System.Windows.Forms.Padding(4)
        TextBox_termo_Tn.Name = "TextBox_termo_Tn"
        TextBox_termo_Tn.Size = New System.Drawing.Size(51, 22)
        TextBox_termo_Tn.TabIndex = 73
        '
        'Label_termo_Tn
        '
        Label_termo_Tn.AutoSize = True
        Label_termo_Tn.Location = New System.Drawing.Point(53, IN_7_8_GROUP_W)
        Label_termo_Tn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_termo_Tn.Name = "Label_termo_Tn"
        Label_termo_Tn.Size = New System.Drawing.Size(IN_5_6_GROUP_W, 16)
        Label_termo_Tn.TabIndex = 72
        Label_termo_Tn.Text = "Температура термостатирования Тн:"
        Label_termo_Tn.UseMnemonic = False
        '
        'TextBox_termo_Tmax
        '
        TextBox_termo_Tmax.Location = New System.Drawing.Point(300, 219)
        TextBox_termo_Tmax.Margin = New System.Windows.Forms.Padding(4)
        TextBox_termo_Tmax.Name = "TextBox_termo_Tmax"
        TextBox_termo_Tmax.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_termo_Tmax.TabIndex = 71
        '
        'Label_termo_Tmax
        '
        Label_termo_Tmax.AutoSize = True
        Label_termo_Tmax.Location = New System.Drawing.Point(53, RADIO_16_W2)
        Label_termo_Tmax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_termo_Tmax.Name = "Label_termo_Tmax"
        Label_termo_Tmax.Size = New System.Drawing.Size(DS1820_3_4_T_NAGREV_W, 16)
        Label_termo_Tmax.TabIndex = 70
        Label_termo_Tmax.Text = "Температура оповещения Тмакс:"
        Label_termo_Tmax.UseMnemonic = False
        '
        'TextBox_termo_Tmin
        '
        TextBox_termo_Tmin.Location = New System.Drawing.Point(300, RADIO_11_12_GROUP_W)
        TextBox_termo_Tmin.Margin = New System.Windows.Forms.Padding(4)
        TextBox_termo_Tmin.Name = "TextBox_termo_Tmin"
        TextBox_termo_Tmin.Size = New System.Drawing.Size(OWNER8_PHONE_W4, 22)
        TextBox_termo_Tmin.TabIndex = 69
        '
        'Label_termo_Tmin
        '
        Label_termo_Tmin.AutoSize = True
        Label_termo_Tmin.Location = New System.Drawing.Point(53, 191)
        Label_termo_Tmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label_termo_Tmin.Name = "Label_termo_Tmin"
        Label_termo_Tmin.Size = New System.Drawing.Size(219, 16)
        Label_termo_Tmin.TabIndex = 68
        Label_termo_Tmin.Text = "Температура оповещения Тмин:"
        Label_termo_Tmin.UseMnemonic = False
        '
        'TextBox_termo_code
        '
        TextBox_termo_code.Location = New System.Drawing.Point(RADIO_9_10_T_NAGREV_W, 33)
        TextBox_termo_code.Margin = New System.Windows.Forms.Padding(4)
        TextBox_termo_code.Name = "TextBox_termo_code"
        TextBox_termo_code.Size = New System.Drawing.Size(161, 22)
        TextBox_termo_code.TabIndex = MODE_FLAGS_W
        '
        'Label_termo_code
        '
        Label_termo_code.AutoSize = True
        Label_termo_code.Location = New System.Drawing.Point(53, 37)
    End Sub

End Class
