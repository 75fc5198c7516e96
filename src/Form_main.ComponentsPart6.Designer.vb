Partial Class Form_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.ComboBox_vxod_type_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_vxod_type_ext0.Name = "ComboBox_vxod_type_ext0"
        Me.ComboBox_vxod_type_ext0.Size = New System.Drawing.Size(571, 24)
        Me.ComboBox_vxod_type_ext0.TabIndex = 205
        '
        'Label_vxod_type_ext0
        '
        Me.Label_vxod_type_ext0.AutoSize = True
        Me.Label_vxod_type_ext0.Location = New System.Drawing.Point(23, 46)
        Me.Label_vxod_type_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_type_ext0.Name = "Label_vxod_type_ext0"
        Me.Label_vxod_type_ext0.Size = New System.Drawing.Size(93, 16)
        Me.Label_vxod_type_ext0.TabIndex = 204
        Me.Label_vxod_type_ext0.Text = "Тип шлейфа: "
        '
        'CheckBox_ring_vxod_ext0
        '
        Me.CheckBox_ring_vxod_ext0.AutoSize = True
        Me.CheckBox_ring_vxod_ext0.Location = New System.Drawing.Point(381, 156)
        Me.CheckBox_ring_vxod_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_ring_vxod_ext0.Name = "CheckBox_ring_vxod_ext0"
        Me.CheckBox_ring_vxod_ext0.Size = New System.Drawing.Size(77, 20)
        Me.CheckBox_ring_vxod_ext0.TabIndex = 203
        Me.CheckBox_ring_vxod_ext0.Text = "Звонок"
        Me.CheckBox_ring_vxod_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_sms_vxod_ext0
        '
        Me.CheckBox_sms_vxod_ext0.AutoSize = True
        Me.CheckBox_sms_vxod_ext0.Location = New System.Drawing.Point(308, 156)
        Me.CheckBox_sms_vxod_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_sms_vxod_ext0.Name = "CheckBox_sms_vxod_ext0"
        Me.CheckBox_sms_vxod_ext0.Size = New System.Drawing.Size(56, 20)
        Me.CheckBox_sms_vxod_ext0.TabIndex = 202
        Me.CheckBox_sms_vxod_ext0.Text = "SMS"
        Me.CheckBox_sms_vxod_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_norma_event_ext0
        '
        Me.CheckBox_vxod_norma_event_ext0.AutoSize = True
        Me.CheckBox_vxod_norma_event_ext0.Location = New System.Drawing.Point(308, 128)
        Me.CheckBox_vxod_norma_event_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_norma_event_ext0.Name = "CheckBox_vxod_norma_event_ext0"
        Me.CheckBox_vxod_norma_event_ext0.Size = New System.Drawing.Size(354, 20)
        Me.CheckBox_vxod_norma_event_ext0.TabIndex = 201
        Me.CheckBox_vxod_norma_event_ext0.Text = "оповещение при восстановлении"
        Me.CheckBox_vxod_norma_event_ext0.UseVisualStyleBackColor = True
        '
        'Label_invert_ext0
        '
        Me.Label_invert_ext0.AutoSize = True
        Me.Label_invert_ext0.Location = New System.Drawing.Point(297, 188)
        Me.Label_invert_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_invert_ext0.Name = "Label_invert_ext0"
        Me.Label_invert_ext0.Size = New System.Drawing.Size(104, 16)
        Me.Label_invert_ext0.TabIndex = 200
        Me.Label_invert_ext0.Text = "ТРЕВОГА при: "
        '
        'ComboBox_invert_ext0
        '
        Me.ComboBox_invert_ext0.FormattingEnabled = True
        Me.ComboBox_invert_ext0.Items.AddRange(New Object() {"замыкании контактов датчика", "размыкании контактов датчика"})
        Me.ComboBox_invert_ext0.Location = New System.Drawing.Point(416, 185)
        Me.ComboBox_invert_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_invert_ext0.Name = "ComboBox_invert_ext0"
        Me.ComboBox_invert_ext0.Size = New System.Drawing.Size(285, 24)
        Me.ComboBox_invert_ext0.TabIndex = 199
        '
        'TextBox_vxod_timeout_ext0
        '
        Me.TextBox_vxod_timeout_ext0.Location = New System.Drawing.Point(116, 409)
        Me.TextBox_vxod_timeout_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_timeout_ext0.Name = "TextBox_vxod_timeout_ext0"
        Me.TextBox_vxod_timeout_ext0.Size = New System.Drawing.Size(132, 22)
        Me.TextBox_vxod_timeout_ext0.TabIndex = 198
        '
        'Label_vxod_timeout_ext0
        '
        Me.Label_vxod_timeout_ext0.AutoSize = True
        Me.Label_vxod_timeout_ext0.Location = New System.Drawing.Point(23, 412)
        Me.Label_vxod_timeout_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_timeout_ext0.Name = "Label_vxod_timeout_ext0"
        Me.Label_vxod_timeout_ext0.Size = New System.Drawing.Size(55, 16)
        Me.Label_vxod_timeout_ext0.TabIndex = 197
        Me.Label_vxod_timeout_ext0.Text = "Пауза: "
        '
        'TextBox_filtr_len_ext0
        '
        Me.TextBox_filtr_len_ext0.Location = New System.Drawing.Point(116, 377)
        Me.TextBox_filtr_len_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_filtr_len_ext0.Name = "TextBox_filtr_len_ext0"
        Me.TextBox_filtr_len_ext0.Size = New System.Drawing.Size(132, 22)
        Me.TextBox_filtr_len_ext0.TabIndex = 196
        '
        'Label_filtr_len_ext0
        '
        Me.Label_filtr_len_ext0.AutoSize = True
        Me.Label_filtr_len_ext0.Location = New System.Drawing.Point(23, 380)
        Me.Label_filtr_len_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_filtr_len_ext0.Name = "Label_filtr_len_ext0"
        Me.Label_filtr_len_ext0.Size = New System.Drawing.Size(94, 16)
        Me.Label_filtr_len_ext0.TabIndex = 195
        Me.Label_filtr_len_ext0.Text = "Фильтр: "
        '
        'TextBox_vxod_no_ext0
        '
        Me.TextBox_vxod_no_ext0.Location = New System.Drawing.Point(27, 185)
        Me.TextBox_vxod_no_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_no_ext0.Name = "TextBox_vxod_no_ext0"
        Me.TextBox_vxod_no_ext0.Size = New System.Drawing.Size(256, 22)
        Me.TextBox_vxod_no_ext0.TabIndex = 194
        '
        'TextBox_vxod_ok_ext0
        '
        Me.TextBox_vxod_ok_ext0.Location = New System.Drawing.Point(27, 128)
        Me.TextBox_vxod_ok_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_vxod_ok_ext0.Name = "TextBox_vxod_ok_ext0"
        Me.TextBox_vxod_ok_ext0.Size = New System.Drawing.Size(256, 22)
        Me.TextBox_vxod_ok_ext0.TabIndex = 193
        '
        'Label_vxod_no_ext0
        '
        Me.Label_vxod_no_ext0.AutoSize = True
        Me.Label_vxod_no_ext0.Location = New System.Drawing.Point(23, 165)
        Me.Label_vxod_no_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_no_ext0.Name = "Label_vxod_no_ext0"
        Me.Label_vxod_no_ext0.Size = New System.Drawing.Size(354, 16)
        Me.Label_vxod_no_ext0.TabIndex = 192
        Me.Label_vxod_no_ext0.Text = "Текст в sms при состоянии ТРЕВОГА"
        '
        'Label_vxod_ok_ext0
        '
        Me.Label_vxod_ok_ext0.AutoSize = True
        Me.Label_vxod_ok_ext0.Location = New System.Drawing.Point(23, 108)
        Me.Label_vxod_ok_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_ok_ext0.Name = "Label_vxod_ok_ext0"
        Me.Label_vxod_ok_ext0.Size = New System.Drawing.Size(345, 16)
        Me.Label_vxod_ok_ext0.TabIndex = 191
        Me.Label_vxod_ok_ext0.Text = "Текст в sms при состоянии НОРМА"
        '
        'Label_vxod_delay_ext0
        '
        Me.Label_vxod_delay_ext0.AutoSize = True
        Me.Label_vxod_delay_ext0.Location = New System.Drawing.Point(23, 351)
        Me.Label_vxod_delay_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_delay_ext0.Name = "Label_vxod_delay_ext0"
        Me.Label_vxod_delay_ext0.Size = New System.Drawing.Size(78, 16)
        Me.Label_vxod_delay_ext0.TabIndex = 189
        Me.Label_vxod_delay_ext0.Text = "Задержка: "
        '
        'CheckBox_vxod_24h_ext0
        '
        Me.CheckBox_vxod_24h_ext0.AutoSize = True
        Me.CheckBox_vxod_24h_ext0.Location = New System.Drawing.Point(27, 324)
        Me.CheckBox_vxod_24h_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_24h_ext0.Name = "CheckBox_vxod_24h_ext0"
        Me.CheckBox_vxod_24h_ext0.Size = New System.Drawing.Size(176, 20)
        Me.CheckBox_vxod_24h_ext0.TabIndex = 189
        Me.CheckBox_vxod_24h_ext0.Text = "режим входа ""КРУГЛОСУТОЧНЫЙ"""
        Me.CheckBox_vxod_24h_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_silent_ext0
        '
        Me.CheckBox_vxod_silent_ext0.AutoSize = True
        Me.CheckBox_vxod_silent_ext0.Location = New System.Drawing.Point(27, 295)
        Me.CheckBox_vxod_silent_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_silent_ext0.Name = "CheckBox_vxod_silent_ext0"
        Me.CheckBox_vxod_silent_ext0.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox_vxod_silent_ext0.TabIndex = 188
        Me.CheckBox_vxod_silent_ext0.Text = "режим входа ""ТИХИЙ"""
        Me.CheckBox_vxod_silent_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr8_ext0
        '
        Me.CheckBox_vxod_gr8_ext0.AutoSize = True
        Me.CheckBox_vxod_gr8_ext0.Location = New System.Drawing.Point(381, 267)
        Me.CheckBox_vxod_gr8_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr8_ext0.Name = "CheckBox_vxod_gr8_ext0"
        Me.CheckBox_vxod_gr8_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr8_ext0.TabIndex = 187
        Me.CheckBox_vxod_gr8_ext0.Text = "8"
        Me.CheckBox_vxod_gr8_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr7_ext0
        '
        Me.CheckBox_vxod_gr7_ext0.AutoSize = True
        Me.CheckBox_vxod_gr7_ext0.Location = New System.Drawing.Point(331, 267)
        Me.CheckBox_vxod_gr7_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr7_ext0.Name = "CheckBox_vxod_gr7_ext0"
        Me.CheckBox_vxod_gr7_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr7_ext0.TabIndex = 186
        Me.CheckBox_vxod_gr7_ext0.Text = "7"
        Me.CheckBox_vxod_gr7_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr6_ext0
        '
        Me.CheckBox_vxod_gr6_ext0.AutoSize = True
        Me.CheckBox_vxod_gr6_ext0.Location = New System.Drawing.Point(280, 267)
        Me.CheckBox_vxod_gr6_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr6_ext0.Name = "CheckBox_vxod_gr6_ext0"
        Me.CheckBox_vxod_gr6_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr6_ext0.TabIndex = 185
        Me.CheckBox_vxod_gr6_ext0.Text = "6"
        Me.CheckBox_vxod_gr6_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr5_ext0
        '
        Me.CheckBox_vxod_gr5_ext0.AutoSize = True
        Me.CheckBox_vxod_gr5_ext0.Location = New System.Drawing.Point(230, 267)
        Me.CheckBox_vxod_gr5_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr5_ext0.Name = "CheckBox_vxod_gr5_ext0"
        Me.CheckBox_vxod_gr5_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr5_ext0.TabIndex = 184
        Me.CheckBox_vxod_gr5_ext0.Text = "5"
        Me.CheckBox_vxod_gr5_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr4_ext0
        '
        Me.CheckBox_vxod_gr4_ext0.AutoSize = True
        Me.CheckBox_vxod_gr4_ext0.Location = New System.Drawing.Point(179, 267)
        Me.CheckBox_vxod_gr4_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr4_ext0.Name = "CheckBox_vxod_gr4_ext0"
        Me.CheckBox_vxod_gr4_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr4_ext0.TabIndex = 183
        Me.CheckBox_vxod_gr4_ext0.Text = "4"
        Me.CheckBox_vxod_gr4_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr3_ext0
        '
        Me.CheckBox_vxod_gr3_ext0.AutoSize = True
        Me.CheckBox_vxod_gr3_ext0.Location = New System.Drawing.Point(128, 267)
        Me.CheckBox_vxod_gr3_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr3_ext0.Name = "CheckBox_vxod_gr3_ext0"
        Me.CheckBox_vxod_gr3_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr3_ext0.TabIndex = 182
        Me.CheckBox_vxod_gr3_ext0.Text = "3"
        Me.CheckBox_vxod_gr3_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr2_ext0
        '
        Me.CheckBox_vxod_gr2_ext0.AutoSize = True
        Me.CheckBox_vxod_gr2_ext0.Location = New System.Drawing.Point(77, 267)
        Me.CheckBox_vxod_gr2_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr2_ext0.Name = "CheckBox_vxod_gr2_ext0"
        Me.CheckBox_vxod_gr2_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr2_ext0.TabIndex = 181
        Me.CheckBox_vxod_gr2_ext0.Text = "2"
        Me.CheckBox_vxod_gr2_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_vxod_gr1_ext0
        '
        Me.CheckBox_vxod_gr1_ext0.AutoSize = True
        Me.CheckBox_vxod_gr1_ext0.Location = New System.Drawing.Point(27, 267)
        Me.CheckBox_vxod_gr1_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_vxod_gr1_ext0.Name = "CheckBox_vxod_gr1_ext0"
        Me.CheckBox_vxod_gr1_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_vxod_gr1_ext0.TabIndex = 180
        Me.CheckBox_vxod_gr1_ext0.Text = "1"
        Me.CheckBox_vxod_gr1_ext0.UseVisualStyleBackColor = True
        '
        'Label_vxod_gr_ext0
        '
        Me.Label_vxod_gr_ext0.AutoSize = True
        Me.Label_vxod_gr_ext0.Location = New System.Drawing.Point(23, 238)
        Me.Label_vxod_gr_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_vxod_gr_ext0.Name = "Label_vxod_gr_ext0"
        Me.Label_vxod_gr_ext0.Size = New System.Drawing.Size(176, 16)
        Me.Label_vxod_gr_ext0.TabIndex = 179
        Me.Label_vxod_gr_ext0.Text = "Принадлежность к охранным группам"
        '
        'Label_input_ext0
        '
        Me.Label_input_ext0.AutoSize = True
        Me.Label_input_ext0.Location = New System.Drawing.Point(40, 18)
        Me.Label_input_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_ext0.Name = "Label_input_ext0"
        Me.Label_input_ext0.Size = New System.Drawing.Size(36, 16)
        Me.Label_input_ext0.TabIndex = 174
        Me.Label_input_ext0.Text = "вход"
        '
        'TabPage_ext0_output
        '
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_len_ext0_)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_in_active)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_check_group_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_wired_vxod_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_invert_output_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_group_armed_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr8_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr7_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr6_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr5_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr4_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr3_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr2_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.CheckBox_output_gr1_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_group_trevoga_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.TextBox_output_len_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_len_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_function_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.ComboBox_out_function_ext0)
        Me.TabPage_ext0_output.Controls.Add(Me.Label_output_ext0)
        Me.TabPage_ext0_output.Location = New System.Drawing.Point(46, 4)
        Me.TabPage_ext0_output.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_ext0_output.Name = "TabPage_ext0_output"
        Me.TabPage_ext0_output.Size = New System.Drawing.Size(865, 632)
        Me.TabPage_ext0_output.TabIndex = 16
        Me.TabPage_ext0_output.Text = "e0_o"
        Me.TabPage_ext0_output.UseVisualStyleBackColor = True
        '
        'Label_output_len_ext0_
        '
        Me.Label_output_len_ext0_.AutoSize = True
        Me.Label_output_len_ext0_.Location = New System.Drawing.Point(239, 236)
        Me.Label_output_len_ext0_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_len_ext0_.Name = "Label_output_len_ext0_"
        Me.Label_output_len_ext0_.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_len_ext0_.TabIndex = 157
        Me.Label_output_len_ext0_.Text = "x 0.1 сек "
        '
        'CheckBox_in_active
        '
        Me.CheckBox_in_active.AutoSize = True
        Me.CheckBox_in_active.Location = New System.Drawing.Point(348, 4)
        Me.CheckBox_in_active.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_in_active.Name = "CheckBox_in_active"
        Me.CheckBox_in_active.Size = New System.Drawing.Size(159, 20)
        Me.CheckBox_in_active.TabIndex = 152
        Me.CheckBox_in_active.Text = "вход вместо выхода"
        Me.CheckBox_in_active.UseVisualStyleBackColor = True
        '
        'Label_check_group_ext0
        '
        Me.Label_check_group_ext0.AutoSize = True
        Me.Label_check_group_ext0.Location = New System.Drawing.Point(21, 126)
        Me.Label_check_group_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_check_group_ext0.Name = "Label_check_group_ext0"
        Me.Label_check_group_ext0.Size = New System.Drawing.Size(116, 16)
        Me.Label_check_group_ext0.TabIndex = 151
        Me.Label_check_group_ext0.Text = "Укажите группы:"
        Me.Label_check_group_ext0.Visible = False
        '
        'Label_wired_vxod_ext0
        '
        Me.Label_wired_vxod_ext0.AutoSize = True
        Me.Label_wired_vxod_ext0.Location = New System.Drawing.Point(21, 126)
        Me.Label_wired_vxod_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_wired_vxod_ext0.Name = "Label_wired_vxod_ext0"
        Me.Label_wired_vxod_ext0.Size = New System.Drawing.Size(183, 16)
        Me.Label_wired_vxod_ext0.TabIndex = 150
        Me.Label_wired_vxod_ext0.Text = "Укажите проводные входа:"
        Me.Label_wired_vxod_ext0.Visible = False
        '
        'CheckBox_invert_output_ext0
        '
        Me.CheckBox_invert_output_ext0.AutoSize = True
        Me.CheckBox_invert_output_ext0.Location = New System.Drawing.Point(605, 94)
        Me.CheckBox_invert_output_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_invert_output_ext0.Name = "CheckBox_invert_output_ext0"
        Me.CheckBox_invert_output_ext0.Size = New System.Drawing.Size(97, 20)
        Me.CheckBox_invert_output_ext0.TabIndex = 149
        Me.CheckBox_invert_output_ext0.Text = "инверсия"
        Me.CheckBox_invert_output_ext0.UseVisualStyleBackColor = True
        '
        'Label_output_group_armed_ext0
        '
        Me.Label_output_group_armed_ext0.AutoSize = True
        Me.Label_output_group_armed_ext0.Location = New System.Drawing.Point(21, 126)
        Me.Label_output_group_armed_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_group_armed_ext0.Name = "Label_output_group_armed_ext0"
        Me.Label_output_group_armed_ext0.Size = New System.Drawing.Size(208, 16)
        Me.Label_output_group_armed_ext0.TabIndex = 148
        Me.Label_output_group_armed_ext0.Text = "Включение, если в охране группы:"
        Me.Label_output_group_armed_ext0.Visible = False
        '
        'CheckBox_output_gr8_ext0
        '
        Me.CheckBox_output_gr8_ext0.AutoSize = True
        Me.CheckBox_output_gr8_ext0.Location = New System.Drawing.Point(380, 145)
        Me.CheckBox_output_gr8_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr8_ext0.Name = "CheckBox_output_gr8_ext0"
        Me.CheckBox_output_gr8_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr8_ext0.TabIndex = 147
        Me.CheckBox_output_gr8_ext0.Text = "8"
        Me.CheckBox_output_gr8_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr7_ext0
        '
        Me.CheckBox_output_gr7_ext0.AutoSize = True
        Me.CheckBox_output_gr7_ext0.Location = New System.Drawing.Point(329, 145)
        Me.CheckBox_output_gr7_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr7_ext0.Name = "CheckBox_output_gr7_ext0"
        Me.CheckBox_output_gr7_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr7_ext0.TabIndex = 146
        Me.CheckBox_output_gr7_ext0.Text = "7"
        Me.CheckBox_output_gr7_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr6_ext0
        '
        Me.CheckBox_output_gr6_ext0.AutoSize = True
        Me.CheckBox_output_gr6_ext0.Location = New System.Drawing.Point(279, 145)
        Me.CheckBox_output_gr6_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr6_ext0.Name = "CheckBox_output_gr6_ext0"
        Me.CheckBox_output_gr6_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr6_ext0.TabIndex = 145
        Me.CheckBox_output_gr6_ext0.Text = "6"
        Me.CheckBox_output_gr6_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr5_ext0
        '
        Me.CheckBox_output_gr5_ext0.AutoSize = True
        Me.CheckBox_output_gr5_ext0.Location = New System.Drawing.Point(229, 145)
        Me.CheckBox_output_gr5_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr5_ext0.Name = "CheckBox_output_gr5_ext0"
        Me.CheckBox_output_gr5_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr5_ext0.TabIndex = 144
        Me.CheckBox_output_gr5_ext0.Text = "5"
        Me.CheckBox_output_gr5_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr4_ext0
        '
        Me.CheckBox_output_gr4_ext0.AutoSize = True
        Me.CheckBox_output_gr4_ext0.Location = New System.Drawing.Point(179, 145)
        Me.CheckBox_output_gr4_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr4_ext0.Name = "CheckBox_output_gr4_ext0"
        Me.CheckBox_output_gr4_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr4_ext0.TabIndex = 143
        Me.CheckBox_output_gr4_ext0.Text = "4"
        Me.CheckBox_output_gr4_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr3_ext0
        '
        Me.CheckBox_output_gr3_ext0.AutoSize = True
        Me.CheckBox_output_gr3_ext0.Location = New System.Drawing.Point(127, 145)
        Me.CheckBox_output_gr3_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr3_ext0.Name = "CheckBox_output_gr3_ext0"
        Me.CheckBox_output_gr3_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr3_ext0.TabIndex = 142
        Me.CheckBox_output_gr3_ext0.Text = "3"
        Me.CheckBox_output_gr3_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr2_ext0
        '
        Me.CheckBox_output_gr2_ext0.AutoSize = True
        Me.CheckBox_output_gr2_ext0.Location = New System.Drawing.Point(76, 145)
        Me.CheckBox_output_gr2_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr2_ext0.Name = "CheckBox_output_gr2_ext0"
        Me.CheckBox_output_gr2_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr2_ext0.TabIndex = 141
        Me.CheckBox_output_gr2_ext0.Text = "2"
        Me.CheckBox_output_gr2_ext0.UseVisualStyleBackColor = True
        '
        'CheckBox_output_gr1_ext0
        '
        Me.CheckBox_output_gr1_ext0.AutoSize = True
        Me.CheckBox_output_gr1_ext0.Location = New System.Drawing.Point(25, 145)
        Me.CheckBox_output_gr1_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_output_gr1_ext0.Name = "CheckBox_output_gr1_ext0"
        Me.CheckBox_output_gr1_ext0.Size = New System.Drawing.Size(42, 20)
        Me.CheckBox_output_gr1_ext0.TabIndex = 140
        Me.CheckBox_output_gr1_ext0.Text = "1"
        Me.CheckBox_output_gr1_ext0.UseVisualStyleBackColor = True
        '
        'Label_output_group_trevoga_ext0
        '
        Me.Label_output_group_trevoga_ext0.AutoSize = True
        Me.Label_output_group_trevoga_ext0.Location = New System.Drawing.Point(20, 126)
        Me.Label_output_group_trevoga_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_group_trevoga_ext0.Name = "Label_output_group_trevoga_ext0"
        Me.Label_output_group_trevoga_ext0.Size = New System.Drawing.Size(293, 16)
        Me.Label_output_group_trevoga_ext0.TabIndex = 139
        Me.Label_output_group_trevoga_ext0.Text = "Включение при тревоге датчика из группы:"
        '
        'TextBox_output_len_ext0
        '
        Me.TextBox_output_len_ext0.Location = New System.Drawing.Point(159, 232)
        Me.TextBox_output_len_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_output_len_ext0.Name = "TextBox_output_len_ext0"
        Me.TextBox_output_len_ext0.Size = New System.Drawing.Size(132, 22)
        Me.TextBox_output_len_ext0.TabIndex = 138
        '
        'Label_output_len_ext0
        '
        Me.Label_output_len_ext0.AutoSize = True
        Me.Label_output_len_ext0.Location = New System.Drawing.Point(20, 236)
        Me.Label_output_len_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_len_ext0.Name = "Label_output_len_ext0"
        Me.Label_output_len_ext0.Size = New System.Drawing.Size(120, 16)
        Me.Label_output_len_ext0.TabIndex = 137
        Me.Label_output_len_ext0.Text = "Длина импульса: "
        '
        'Label_output_function_ext0
        '
        Me.Label_output_function_ext0.AutoSize = True
        Me.Label_output_function_ext0.Location = New System.Drawing.Point(20, 72)
        Me.Label_output_function_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_function_ext0.Name = "Label_output_function_ext0"
        Me.Label_output_function_ext0.Size = New System.Drawing.Size(145, 16)
        Me.Label_output_function_ext0.TabIndex = 136
        Me.Label_output_function_ext0.Text = "Назначение выхода: "
        '
        'ComboBox_out_function_ext0
        '
        Me.ComboBox_out_function_ext0.FormattingEnabled = True
        Me.ComboBox_out_function_ext0.Items.AddRange(New Object() {"обычный режим", "индикатор состояния охраны ГРУПП", "импульс при постановке на охрану ГРУПП", "импульс при снятии с охраны ГРУПП", "импульс при постановке/снятии охраны ГРУПП", "обычный режим + управление звонком пользователя", "резерв", "СИРЕНА", "СВЕТОДИОД", "резерв"})
        Me.ComboBox_out_function_ext0.Location = New System.Drawing.Point(179, 69)
        Me.ComboBox_out_function_ext0.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_out_function_ext0.Name = "ComboBox_out_function_ext0"
        Me.ComboBox_out_function_ext0.Size = New System.Drawing.Size(419, 24)
        Me.ComboBox_out_function_ext0.TabIndex = 135
        '
        'Label_output_ext0
        '
        Me.Label_output_ext0.AutoSize = True
        Me.Label_output_ext0.Location = New System.Drawing.Point(43, 21)
        Me.Label_output_ext0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_ext0.Name = "Label_output_ext0"
        Me.Label_output_ext0.Size = New System.Drawing.Size(46, 16)
        Me.Label_output_ext0.TabIndex = 134
        Me.Label_output_ext0.Text = "выход"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label_tcp_server)
        Me.TabPage2.Controls.Add(Me.TextBox_tcp_server)
        Me.TabPage2.Controls.Add(Me.Label_sockets)
        Me.TabPage2.Controls.Add(Me.DataGridView_sockets)
        Me.TabPage2.Controls.Add(Me.Label_adc3)
        Me.TabPage2.Controls.Add(Me.Label_adc2)
        Me.TabPage2.Controls.Add(Me.Label_adc1)
        Me.TabPage2.Controls.Add(Me.Label_ext_board_state)
        Me.TabPage2.Controls.Add(Me.DataGridView_ext_board)
        Me.TabPage2.Controls.Add(Me.Label_code_)
        Me.TabPage2.Controls.Add(Me.TextBox_code_)
        Me.TabPage2.Controls.Add(Me.Label_connection)
        Me.TabPage2.Controls.Add(Me.Button_server)
        Me.TabPage2.Controls.Add(Me.Label_imei)
        Me.TabPage2.Controls.Add(Me.TextBox_imei)
        Me.TabPage2.Controls.Add(Me.Label_rf_data)
        Me.TabPage2.Controls.Add(Me.Label_power)
        Me.TabPage2.Controls.Add(Me.Label_tamper_state)
        Me.TabPage2.Controls.Add(Me.Label_220_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_8_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_7_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_6_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_5_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_4_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_3_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_2_state)
        Me.TabPage2.Controls.Add(Me.Label_termo_1_state)
        Me.TabPage2.Controls.Add(Me.Label_output_8_state)
        Me.TabPage2.Controls.Add(Me.Label_output_7_state)
        Me.TabPage2.Controls.Add(Me.Label_output_6_state)
        Me.TabPage2.Controls.Add(Me.Label_output_5_state)
        Me.TabPage2.Controls.Add(Me.Label_output_4_state)
        Me.TabPage2.Controls.Add(Me.Label_output_3_state)
        Me.TabPage2.Controls.Add(Me.Label_output_2_state)
        Me.TabPage2.Controls.Add(Me.Label_output_1_state)
        Me.TabPage2.Controls.Add(Me.Label_GSM_level)
        Me.TabPage2.Controls.Add(Me.Button_stop_state)
        Me.TabPage2.Controls.Add(Me.Label_input_8_state)
        Me.TabPage2.Controls.Add(Me.Label_input_7_state)
        Me.TabPage2.Controls.Add(Me.Label_input_6_state)
        Me.TabPage2.Controls.Add(Me.Label_input_5_state)
        Me.TabPage2.Controls.Add(Me.Label_input_4_state)
        Me.TabPage2.Controls.Add(Me.Label_input_3_state)
        Me.TabPage2.Controls.Add(Me.Label_input_2_state)
        Me.TabPage2.Controls.Add(Me.Label_input_1_state)
        Me.TabPage2.Controls.Add(Me.Label_current_data)
        Me.TabPage2.Controls.Add(Me.Label_ohrana_state)
        Me.TabPage2.Controls.Add(Me.Button_start_state)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1167, 685)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Мониторинг"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label_tcp_server
        '
        Me.Label_tcp_server.AutoSize = True
        Me.Label_tcp_server.Location = New System.Drawing.Point(979, 15)
        Me.Label_tcp_server.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_tcp_server.Name = "Label_tcp_server"
        Me.Label_tcp_server.Size = New System.Drawing.Size(60, 16)
        Me.Label_tcp_server.TabIndex = 48
        Me.Label_tcp_server.Text = "сервер:"
        '
        'TextBox_tcp_server
        '
        Me.TextBox_tcp_server.Location = New System.Drawing.Point(1039, 11)
        Me.TextBox_tcp_server.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_tcp_server.Name = "TextBox_tcp_server"
        Me.TextBox_tcp_server.Size = New System.Drawing.Size(107, 22)
        Me.TextBox_tcp_server.TabIndex = 47
        Me.TextBox_tcp_server.Text = "server.example"
        '
        'Label_sockets
        '
        Me.Label_sockets.AutoSize = True
        Me.Label_sockets.Location = New System.Drawing.Point(757, 282)
        Me.Label_sockets.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_sockets.Name = "Label_sockets"
        Me.Label_sockets.Size = New System.Drawing.Size(211, 16)
        Me.Label_sockets.TabIndex = 46
        Me.Label_sockets.Text = "СОСТОЯНИЕ РАДИОРОЗЕТОК"
        '
        'DataGridView_sockets
        '
        Me.DataGridView_sockets.AllowUserToAddRows = False
        Me.DataGridView_sockets.AllowUserToDeleteRows = False
        Me.DataGridView_sockets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_sockets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.socket_blk1, Me.socket_blk2, Me.socket_blk3, Me.socket_blk4})
        Me.DataGridView_sockets.Location = New System.Drawing.Point(604, 132)
        Me.DataGridView_sockets.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView_sockets.Name = "DataGridView_sockets"
        Me.DataGridView_sockets.ReadOnly = True
        Me.DataGridView_sockets.RowHeadersVisible = False
        Me.DataGridView_sockets.RowHeadersWidth = 51
        Me.DataGridView_sockets.Size = New System.Drawing.Size(552, 84)
        Me.DataGridView_sockets.TabIndex = 45
        '
        'socket_blk1
        '
        Me.socket_blk1.HeaderText = "блок-1"
        Me.socket_blk1.MinimumWidth = 6
        Me.socket_blk1.Name = "socket_blk1"
        Me.socket_blk1.ReadOnly = True
        Me.socket_blk1.Width = 125
        '
        'socket_blk2
        '
        Me.socket_blk2.HeaderText = "блок-2"
        Me.socket_blk2.MinimumWidth = 6
        Me.socket_blk2.Name = "socket_blk2"
        Me.socket_blk2.ReadOnly = True
        Me.socket_blk2.Width = 125
        '
        'socket_blk3
        '
        Me.socket_blk3.HeaderText = "блок-3"
        Me.socket_blk3.MinimumWidth = 6
        Me.socket_blk3.Name = "socket_blk3"
        Me.socket_blk3.ReadOnly = True
        Me.socket_blk3.Width = 125
        '
        'socket_blk4
        '
        Me.socket_blk4.HeaderText = "блок-4"
        Me.socket_blk4.MinimumWidth = 6
        Me.socket_blk4.Name = "socket_blk4"
        Me.socket_blk4.ReadOnly = True
        Me.socket_blk4.Width = 125
        '
        'Label_adc3
        '
        Me.Label_adc3.AutoSize = True
        Me.Label_adc3.Location = New System.Drawing.Point(16, 382)
        Me.Label_adc3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc3.Name = "Label_adc3"
        Me.Label_adc3.Size = New System.Drawing.Size(45, 16)
        Me.Label_adc3.TabIndex = 44
        Me.Label_adc3.Text = "ADC3:"
        '
        'Label_adc2
        '
        Me.Label_adc2.AutoSize = True
        Me.Label_adc2.Location = New System.Drawing.Point(16, 354)
        Me.Label_adc2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc2.Name = "Label_adc2"
        Me.Label_adc2.Size = New System.Drawing.Size(45, 16)
        Me.Label_adc2.TabIndex = 43
        Me.Label_adc2.Text = "ADC2:"
        '
        'Label_adc1
        '
        Me.Label_adc1.AutoSize = True
        Me.Label_adc1.Location = New System.Drawing.Point(16, 327)
        Me.Label_adc1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_adc1.Name = "Label_adc1"
        Me.Label_adc1.Size = New System.Drawing.Size(45, 16)
        Me.Label_adc1.TabIndex = 41
        Me.Label_adc1.Text = "ADC1:"
        '
        'Label_ext_board_state
        '
        Me.Label_ext_board_state.AutoSize = True
        Me.Label_ext_board_state.Location = New System.Drawing.Point(353, 394)
        Me.Label_ext_board_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ext_board_state.Name = "Label_ext_board_state"
        Me.Label_ext_board_state.Size = New System.Drawing.Size(302, 16)
        Me.Label_ext_board_state.TabIndex = 40
        Me.Label_ext_board_state.Text = "СОСТОЯНИЕ ПЛАТ РАСШИРЕНИЯ ПО RS485"
        Me.Label_ext_board_state.Visible = False
        '
        'DataGridView_ext_board
        '
        Me.DataGridView_ext_board.AllowUserToAddRows = False
        Me.DataGridView_ext_board.AllowUserToDeleteRows = False
        Me.DataGridView_ext_board.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_ext_board.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ext1_input, Me.ext1_output, Me.ext2_input, Me.ext2_output, Me.ext3_input, Me.ext3_output, Me.ext4_input, Me.ext4_output})
        Me.DataGridView_ext_board.Location = New System.Drawing.Point(7, 414)
        Me.DataGridView_ext_board.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView_ext_board.Name = "DataGridView_ext_board"
        Me.DataGridView_ext_board.ReadOnly = True
        Me.DataGridView_ext_board.RowHeadersVisible = False
        Me.DataGridView_ext_board.RowHeadersWidth = 51
        Me.DataGridView_ext_board.RowTemplate.ReadOnly = True
        Me.DataGridView_ext_board.Size = New System.Drawing.Size(1149, 261)
        Me.DataGridView_ext_board.TabIndex = 39
        '
        'ext1_input
        '
        Me.ext1_input.HeaderText = "зоны платы-1"
        Me.ext1_input.MinimumWidth = 6
        Me.ext1_input.Name = "ext1_input"
        Me.ext1_input.ReadOnly = True
        Me.ext1_input.Width = 125
        '
        'ext1_output
        '
        Me.ext1_output.HeaderText = "выходы платы-1"
        Me.ext1_output.MinimumWidth = 6
        Me.ext1_output.Name = "ext1_output"
        Me.ext1_output.ReadOnly = True
        Me.ext1_output.Width = 125
        '
        'ext2_input
        '
        Me.ext2_input.HeaderText = "зоны платы-2"
        Me.ext2_input.MinimumWidth = 6
        Me.ext2_input.Name = "ext2_input"
        Me.ext2_input.ReadOnly = True
        Me.ext2_input.Width = 125
        '
        'ext2_output
        '
        Me.ext2_output.HeaderText = "выходы платы-2"
        Me.ext2_output.MinimumWidth = 6
        Me.ext2_output.Name = "ext2_output"
        Me.ext2_output.ReadOnly = True
        Me.ext2_output.Width = 125
        '
        'ext3_input
        '
        Me.ext3_input.HeaderText = "зоны платы-3"
        Me.ext3_input.MinimumWidth = 6
        Me.ext3_input.Name = "ext3_input"
        Me.ext3_input.ReadOnly = True
        Me.ext3_input.Width = 125
        '
        'ext3_output
        '
        Me.ext3_output.HeaderText = "выходы платы-3"
        Me.ext3_output.MinimumWidth = 6
        Me.ext3_output.Name = "ext3_output"
        Me.ext3_output.ReadOnly = True
        Me.ext3_output.Width = 125
        '
        'ext4_input
        '
        Me.ext4_input.HeaderText = "зоны платы-4"
        Me.ext4_input.MinimumWidth = 6
        Me.ext4_input.Name = "ext4_input"
        Me.ext4_input.ReadOnly = True
        Me.ext4_input.Width = 125
        '
        'ext4_output
        '
        Me.ext4_output.HeaderText = "выходы платы-4"
        Me.ext4_output.MinimumWidth = 6
        Me.ext4_output.Name = "ext4_output"
        Me.ext4_output.ReadOnly = True
        Me.ext4_output.Width = 125
        '
        'Label_code_
        '
        Me.Label_code_.AutoSize = True
        Me.Label_code_.Location = New System.Drawing.Point(876, 15)
        Me.Label_code_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_code_.Name = "Label_code_"
        Me.Label_code_.Size = New System.Drawing.Size(34, 16)
        Me.Label_code_.TabIndex = 37
        Me.Label_code_.Text = "код:"
        '
        'TextBox_code_
        '
        Me.TextBox_code_.Location = New System.Drawing.Point(921, 11)
        Me.TextBox_code_.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_code_.Name = "TextBox_code_"
        Me.TextBox_code_.Size = New System.Drawing.Size(48, 22)
        Me.TextBox_code_.TabIndex = 36
        Me.TextBox_code_.Text = "1234"
        Me.TextBox_code_.UseSystemPasswordChar = True
        '
        'Label_connection
        '
        Me.Label_connection.AutoSize = True
        Me.Label_connection.Location = New System.Drawing.Point(619, 45)
        Me.Label_connection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_connection.Name = "Label_connection"
        Me.Label_connection.Size = New System.Drawing.Size(14, 16)
        Me.Label_connection.TabIndex = 42
        Me.Label_connection.Text = "_"
        '
        'Button_server
        '
        Me.Button_server.Location = New System.Drawing.Point(535, 7)
        Me.Button_server.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_server.Name = "Button_server"
        Me.Button_server.Size = New System.Drawing.Size(124, 31)
        Me.Button_server.TabIndex = 12
        Me.Button_server.Text = "Соединиться"
        Me.Button_server.UseVisualStyleBackColor = True
        '
        'Label_imei
        '
        Me.Label_imei.AutoSize = True
        Me.Label_imei.Location = New System.Drawing.Point(667, 15)
        Me.Label_imei.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_imei.Name = "Label_imei"
        Me.Label_imei.Size = New System.Drawing.Size(42, 16)
        Me.Label_imei.TabIndex = 35
        Me.Label_imei.Text = "IMEI:"
        '
        'TextBox_imei
        '
        Me.TextBox_imei.Location = New System.Drawing.Point(717, 11)
        Me.TextBox_imei.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_imei.Name = "TextBox_imei"
        Me.TextBox_imei.Size = New System.Drawing.Size(149, 22)
        Me.TextBox_imei.TabIndex = 34
        '
        'Label_rf_data
        '
        Me.Label_rf_data.AutoSize = True
        Me.Label_rf_data.Location = New System.Drawing.Point(205, 354)
        Me.Label_rf_data.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_rf_data.Name = "Label_rf_data"
        Me.Label_rf_data.Size = New System.Drawing.Size(115, 16)
        Me.Label_rf_data.TabIndex = 32
        Me.Label_rf_data.Text = "Радиоприемник:"
        '
        'Label_power
        '
        Me.Label_power.AutoSize = True
        Me.Label_power.Location = New System.Drawing.Point(325, 45)
        Me.Label_power.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_power.Name = "Label_power"
        Me.Label_power.Size = New System.Drawing.Size(141, 16)
        Me.Label_power.TabIndex = 31
        Me.Label_power.Text = "Питание прибора, В:"
        '
        'Label_tamper_state
        '
        Me.Label_tamper_state.AutoSize = True
        Me.Label_tamper_state.Location = New System.Drawing.Point(16, 300)
        Me.Label_tamper_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_tamper_state.Name = "Label_tamper_state"
        Me.Label_tamper_state.Size = New System.Drawing.Size(71, 16)
        Me.Label_tamper_state.TabIndex = 30
        Me.Label_tamper_state.Text = "Тампер:"
        '
        'Label_220_state
        '
        Me.Label_220_state.AutoSize = True
        Me.Label_220_state.Location = New System.Drawing.Point(325, 15)
        Me.Label_220_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_220_state.Name = "Label_220_state"
        Me.Label_220_state.Size = New System.Drawing.Size(40, 16)
        Me.Label_220_state.TabIndex = 29
        Me.Label_220_state.Text = "220В:"
        '
        'Label_termo_8_state
        '
        Me.Label_termo_8_state.AutoSize = True
        Me.Label_termo_8_state.Location = New System.Drawing.Point(352, 271)
        Me.Label_termo_8_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_8_state.Name = "Label_termo_8_state"
        Me.Label_termo_8_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_8_state.TabIndex = 28
        Me.Label_termo_8_state.Text = "Термо-8:"
        '
        'Label_termo_7_state
        '
        Me.Label_termo_7_state.AutoSize = True
        Me.Label_termo_7_state.Location = New System.Drawing.Point(352, 244)
        Me.Label_termo_7_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_7_state.Name = "Label_termo_7_state"
        Me.Label_termo_7_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_7_state.TabIndex = 27
        Me.Label_termo_7_state.Text = "Термо-7:"
        '
        'Label_termo_6_state
        '
        Me.Label_termo_6_state.AutoSize = True
        Me.Label_termo_6_state.Location = New System.Drawing.Point(352, 217)
        Me.Label_termo_6_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_6_state.Name = "Label_termo_6_state"
        Me.Label_termo_6_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_6_state.TabIndex = 26
        Me.Label_termo_6_state.Text = "Термо-6:"
        '
        'Label_termo_5_state
        '
        Me.Label_termo_5_state.AutoSize = True
        Me.Label_termo_5_state.Location = New System.Drawing.Point(352, 189)
        Me.Label_termo_5_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_5_state.Name = "Label_termo_5_state"
        Me.Label_termo_5_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_5_state.TabIndex = 25
        Me.Label_termo_5_state.Text = "Термо-5:"
        '
        'Label_termo_4_state
        '
        Me.Label_termo_4_state.AutoSize = True
        Me.Label_termo_4_state.Location = New System.Drawing.Point(352, 161)
        Me.Label_termo_4_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_4_state.Name = "Label_termo_4_state"
        Me.Label_termo_4_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_4_state.TabIndex = 24
        Me.Label_termo_4_state.Text = "Термо-4:"
        '
        'Label_termo_3_state
        '
        Me.Label_termo_3_state.AutoSize = True
        Me.Label_termo_3_state.Location = New System.Drawing.Point(352, 134)
        Me.Label_termo_3_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_3_state.Name = "Label_termo_3_state"
        Me.Label_termo_3_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_3_state.TabIndex = 23
        Me.Label_termo_3_state.Text = "Термо-3:"
        '
        'Label_termo_2_state
        '
        Me.Label_termo_2_state.AutoSize = True
        Me.Label_termo_2_state.Location = New System.Drawing.Point(352, 107)
        Me.Label_termo_2_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_2_state.Name = "Label_termo_2_state"
        Me.Label_termo_2_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_2_state.TabIndex = 22
        Me.Label_termo_2_state.Text = "Термо-2:"
        '
        'Label_termo_1_state
        '
        Me.Label_termo_1_state.AutoSize = True
        Me.Label_termo_1_state.Location = New System.Drawing.Point(352, 80)
        Me.Label_termo_1_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_termo_1_state.Name = "Label_termo_1_state"
        Me.Label_termo_1_state.Size = New System.Drawing.Size(72, 16)
        Me.Label_termo_1_state.TabIndex = 21
        Me.Label_termo_1_state.Text = "Термо-1:"
        '
        'Label_output_8_state
        '
        Me.Label_output_8_state.AutoSize = True
        Me.Label_output_8_state.Location = New System.Drawing.Point(205, 271)
        Me.Label_output_8_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_8_state.Name = "Label_output_8_state"
        Me.Label_output_8_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_8_state.TabIndex = 20
        Me.Label_output_8_state.Text = "Выход-8:"
        '
        'Label_output_7_state
        '
        Me.Label_output_7_state.AutoSize = True
        Me.Label_output_7_state.Location = New System.Drawing.Point(205, 244)
        Me.Label_output_7_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_7_state.Name = "Label_output_7_state"
        Me.Label_output_7_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_7_state.TabIndex = 19
        Me.Label_output_7_state.Text = "Выход-7:"
        '
        'Label_output_6_state
        '
        Me.Label_output_6_state.AutoSize = True
        Me.Label_output_6_state.Location = New System.Drawing.Point(205, 217)
        Me.Label_output_6_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_6_state.Name = "Label_output_6_state"
        Me.Label_output_6_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_6_state.TabIndex = 18
        Me.Label_output_6_state.Text = "Выход-6:"
        '
        'Label_output_5_state
        '
        Me.Label_output_5_state.AutoSize = True
        Me.Label_output_5_state.Location = New System.Drawing.Point(205, 189)
        Me.Label_output_5_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_5_state.Name = "Label_output_5_state"
        Me.Label_output_5_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_5_state.TabIndex = 17
        Me.Label_output_5_state.Text = "Выход-5:"
        '
        'Label_output_4_state
        '
        Me.Label_output_4_state.AutoSize = True
        Me.Label_output_4_state.Location = New System.Drawing.Point(205, 161)
        Me.Label_output_4_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_4_state.Name = "Label_output_4_state"
        Me.Label_output_4_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_4_state.TabIndex = 16
        Me.Label_output_4_state.Text = "Выход-4:"
        '
        'Label_output_3_state
        '
        Me.Label_output_3_state.AutoSize = True
        Me.Label_output_3_state.Location = New System.Drawing.Point(205, 134)
        Me.Label_output_3_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_3_state.Name = "Label_output_3_state"
        Me.Label_output_3_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_3_state.TabIndex = 15
        Me.Label_output_3_state.Text = "Выход-3:"
        '
        'Label_output_2_state
        '
        Me.Label_output_2_state.AutoSize = True
        Me.Label_output_2_state.Location = New System.Drawing.Point(205, 107)
        Me.Label_output_2_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_2_state.Name = "Label_output_2_state"
        Me.Label_output_2_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_2_state.TabIndex = 14
        Me.Label_output_2_state.Text = "Выход-2:"
        '
        'Label_output_1_state
        '
        Me.Label_output_1_state.AutoSize = True
        Me.Label_output_1_state.Location = New System.Drawing.Point(205, 80)
        Me.Label_output_1_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_output_1_state.Name = "Label_output_1_state"
        Me.Label_output_1_state.Size = New System.Drawing.Size(62, 16)
        Me.Label_output_1_state.TabIndex = 13
        Me.Label_output_1_state.Text = "Выход-1:"
        '
        'Label_GSM_level
        '
        Me.Label_GSM_level.AutoSize = True
        Me.Label_GSM_level.Location = New System.Drawing.Point(205, 327)
        Me.Label_GSM_level.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_GSM_level.Name = "Label_GSM_level"
        Me.Label_GSM_level.Size = New System.Drawing.Size(110, 16)
        Me.Label_GSM_level.TabIndex = 12
        Me.Label_GSM_level.Text = "Уровень GSM:"
        '
        'Button_stop_state
        '
        Me.Button_stop_state.Enabled = False
        Me.Button_stop_state.Location = New System.Drawing.Point(119, 7)
        Me.Button_stop_state.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_stop_state.Name = "Button_stop_state"
        Me.Button_stop_state.Size = New System.Drawing.Size(97, 31)
        Me.Button_stop_state.TabIndex = 11
        Me.Button_stop_state.Text = "Стоп"
        Me.Button_stop_state.UseVisualStyleBackColor = True
        '
        'Label_input_8_state
        '
        Me.Label_input_8_state.AutoSize = True
        Me.Label_input_8_state.Location = New System.Drawing.Point(20, 271)
        Me.Label_input_8_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_8_state.Name = "Label_input_8_state"
        Me.Label_input_8_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_8_state.TabIndex = 10
        Me.Label_input_8_state.Text = "Вход-8:"
        '
        'Label_input_7_state
        '
        Me.Label_input_7_state.AutoSize = True
        Me.Label_input_7_state.Location = New System.Drawing.Point(20, 244)
        Me.Label_input_7_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_7_state.Name = "Label_input_7_state"
        Me.Label_input_7_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_7_state.TabIndex = 9
        Me.Label_input_7_state.Text = "Вход-7:"
        '
        'Label_input_6_state
        '
        Me.Label_input_6_state.AutoSize = True
        Me.Label_input_6_state.Location = New System.Drawing.Point(20, 217)
        Me.Label_input_6_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_6_state.Name = "Label_input_6_state"
        Me.Label_input_6_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_6_state.TabIndex = 8
        Me.Label_input_6_state.Text = "Вход-6:"
        '
        'Label_input_5_state
        '
        Me.Label_input_5_state.AutoSize = True
        Me.Label_input_5_state.Location = New System.Drawing.Point(20, 189)
        Me.Label_input_5_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_5_state.Name = "Label_input_5_state"
        Me.Label_input_5_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_5_state.TabIndex = 7
        Me.Label_input_5_state.Text = "Вход-5:"
        '
        'Label_input_4_state
        '
        Me.Label_input_4_state.AutoSize = True
        Me.Label_input_4_state.Location = New System.Drawing.Point(20, 161)
        Me.Label_input_4_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_4_state.Name = "Label_input_4_state"
        Me.Label_input_4_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_4_state.TabIndex = 6
        Me.Label_input_4_state.Text = "Вход-4:"
        '
        'Label_input_3_state
        '
        Me.Label_input_3_state.AutoSize = True
        Me.Label_input_3_state.Location = New System.Drawing.Point(20, 134)
        Me.Label_input_3_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_3_state.Name = "Label_input_3_state"
        Me.Label_input_3_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_3_state.TabIndex = 5
        Me.Label_input_3_state.Text = "Вход-3:"
        '
        'Label_input_2_state
        '
        Me.Label_input_2_state.AutoSize = True
        Me.Label_input_2_state.Location = New System.Drawing.Point(20, 107)
        Me.Label_input_2_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_2_state.Name = "Label_input_2_state"
        Me.Label_input_2_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_2_state.TabIndex = 4
        Me.Label_input_2_state.Text = "Вход-2:"
        '
        'Label_input_1_state
        '
        Me.Label_input_1_state.AutoSize = True
        Me.Label_input_1_state.Location = New System.Drawing.Point(20, 80)
        Me.Label_input_1_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_input_1_state.Name = "Label_input_1_state"
        Me.Label_input_1_state.Size = New System.Drawing.Size(52, 16)
        Me.Label_input_1_state.TabIndex = 3
        Me.Label_input_1_state.Text = "Вход-1:"
        '
        'Label_current_data
        '
        Me.Label_current_data.AutoSize = True
        Me.Label_current_data.Location = New System.Drawing.Point(205, 300)
        Me.Label_current_data.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_current_data.Name = "Label_current_data"
        Me.Label_current_data.Size = New System.Drawing.Size(16, 16)
        Me.Label_current_data.TabIndex = 2
        Me.Label_current_data.Text = "..."
        Me.Label_current_data.Visible = False
        '
        'Label_ohrana_state
        '
        Me.Label_ohrana_state.AutoSize = True
        Me.Label_ohrana_state.Location = New System.Drawing.Point(20, 53)
        Me.Label_ohrana_state.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_ohrana_state.Name = "Label_ohrana_state"
        Me.Label_ohrana_state.Size = New System.Drawing.Size(56, 16)
        Me.Label_ohrana_state.TabIndex = 1
        Me.Label_ohrana_state.Text = "Охрана:"
        '
        'Button_start_state
        '
        Me.Button_start_state.Enabled = False
        Me.Button_start_state.Location = New System.Drawing.Point(20, 7)
        Me.Button_start_state.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_start_state.Name = "Button_start_state"
        Me.Button_start_state.Size = New System.Drawing.Size(97, 31)
        Me.Button_start_state.TabIndex = 0
        Me.Button_start_state.Text = "Старт"
        Me.Button_start_state.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label_path)
        Me.TabPage3.Controls.Add(Me.Button_stop)
        Me.TabPage3.Controls.Add(Me.Button_start)
        Me.TabPage3.Controls.Add(Me.RichTextBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1167, 685)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Логирование"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label_path
        '
        Me.Label_path.AutoSize = True
        Me.Label_path.Location = New System.Drawing.Point(233, 25)
        Me.Label_path.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_path.Name = "Label_path"
        Me.Label_path.Size = New System.Drawing.Size(35, 16)
        Me.Label_path.TabIndex = 6
        Me.Label_path.Text = "Path"
        Me.Label_path.Visible = False
        '
        'Button_stop
        '
        Me.Button_stop.Enabled = False
        Me.Button_stop.Location = New System.Drawing.Point(125, 17)
        Me.Button_stop.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_stop.Name = "Button_stop"
        Me.Button_stop.Size = New System.Drawing.Size(97, 31)
        Me.Button_stop.TabIndex = 2
        Me.Button_stop.Text = "Стоп"
        Me.Button_stop.UseVisualStyleBackColor = True
        '
        'Button_start
        '
        Me.Button_start.Enabled = False
        Me.Button_start.Location = New System.Drawing.Point(20, 17)
        Me.Button_start.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_start.Name = "Button_start"
        Me.Button_start.Size = New System.Drawing.Size(97, 31)
        Me.Button_start.TabIndex = 1
        Me.Button_start.Text = "Старт"
        Me.Button_start.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(7, 55)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(1147, 613)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RichTextBox2)
        Me.TabPage4.Controls.Add(Me.Label_server_file_name)
        Me.TabPage4.Controls.Add(Me.TextBox_server_file_name)
        Me.TabPage4.Controls.Add(Me.Button_server_delete_file)
        Me.TabPage4.Controls.Add(Me.Button_server_download_file)
        Me.TabPage4.Controls.Add(Me.Button_server_upload_file)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1167, 685)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Удаленное конфигурирование"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(325, 17)
        Me.RichTextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox2.Name = "RichTextBox2"
    End Sub


End Class
