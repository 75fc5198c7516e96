' Sets the timing and balloon style of the form's single ToolTip1 component, then attaches help
' text to the form's buttons, labels, text boxes, combo boxes, check boxes and group boxes for
' editing device settings. Most texts are put into one reusable string and handed to both a label
' and its matching input, so hovering either shows the same hint. Rows of eight group check boxes
' share a prefix with the group digit 1 to 8 appended. Two texts depend on
' ComboBox_device_type.SelectedIndex when the method runs, so hints reflect the selection at call
' time. Everything runs inside one Try block.
Partial Public Class Form_main
    Inherits Form

    ''' <summary>
    ''' Takes nothing and returns nothing; its only effect is on ToolTip1's per-control text.
    ''' SetToolTip keeps one string per control, so calling this again overwrites each hint with the
    ''' same text or, for the device-type dependent ones, a recomputed text.
    ''' </summary>
    Private Sub set_tips()
        ' The single Try wraps every assignment, so an exception partway through stops the method
        ' there. Controls that come later in the sequence then keep whatever tooltip they had
        ' before.
        Try
            ToolTip1.AutoPopDelay = 15000 'продолжительность показа подсказки в милисекундах
            ' InitialDelay is how long, in milliseconds, the pointer must rest on a control before
            ' the hint first appears: half a second here.
            ToolTip1.InitialDelay = 500
            ' ReshowDelay is the shorter wait when the pointer moves from one control with a
            ' tooltip to another. At 100 ms, scanning across a row of check boxes shows each hint
            ' almost at once.
            ToolTip1.ReshowDelay = 100
            ' Balloon style draws the hint as a callout pointing at the control instead of a plain
            ' rectangle. UseFading on the next line animates it in and out.
            ToolTip1.IsBalloon = True
            ToolTip1.UseFading = True
            ' ShowAlways lets hints appear even when the form is not the active window. Without
            ' it, WinForms shows tooltips only while the owning form has focus.
            ToolTip1.ShowAlways = True
            ' The command buttons each get one fixed literal, since no other control shares their
            ' text.
            ToolTip1.SetToolTip(Button_download, "Зберегти налаштування в пам'ять модему")
            ToolTip1.SetToolTip(Button_upload, "Зчитати та відобразити налаштування з пам'яті модему")
            ToolTip1.SetToolTip(Button_save_file, "Зберегти налаштування в файл")
            ToolTip1.SetToolTip(Button_open_file, "Завантажити налаштування із файлу")
            ToolTip1.SetToolTip(Button_default, "Установить все настройки в заводские значения")
            ToolTip1.SetToolTip(Button_open_port, "Для встановлення з'єднання з модемом оберіть необхідний СОМ-порт та натисніть цю кнопку")
            ' The text only advises on the phone format; nothing in this method checks what the
            ' user types into TextBox_phone.
            ToolTip1.SetToolTip(TextBox_phone, "Введите номер телефона пользователя в международном формате (например, +380671234567)")
            ' str is the one working variable for the rest of the method. Each block assigns it
            ' immediately before the SetToolTip calls that use it. Moving a call above its block's
            ' assignment would attach the previous block's text.
            Dim str As String = "Отдельный секретный код Пользователя для постановки/снятия охраны (например, через смс, клавиатуру ОКО-КВМ, Android/IOS-приложение). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ' The text box and its caption label receive the same string, so the hint works
            ' whether the user points at the field or its name. This pairing repeats throughout
            ' the method.
            ToolTip1.SetToolTip(TextBox_owner_code, str)
            ToolTip1.SetToolTip(Label_owner_code, str)

            str = "Установка доступа (вкл/выкл охраны, оповещение) пользователя к определенным охранным группам"
            ToolTip1.SetToolTip(Label_owner_gr, str)
            ' The prefix ends with a hyphen, and each check box appends its own digit. For
            ' example, CheckBox_owner_gr3 gets the prefix followed by "3", which reads as
            ' "group-3". The same prefix-plus-digit scheme is reused for every eight-group row
            ' below.
            str = "Установите ""галку"" для включения доступа пользователя к группе-"
            ToolTip1.SetToolTip(CheckBox_owner_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_owner_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_owner_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_owner_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_owner_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_owner_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_owner_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_owner_gr8, str + "8")
            ' The per-user notification and permission check boxes each need distinct wording, so
            ' they get individual literals instead of the shared str.
            ToolTip1.SetToolTip(CheckBox_owner_sms, "Установите ""галку"" для активации sms-оповещения на пользователя. Если снять, то не будет никаких sms-оповещений по тревоге, питанию, охране.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_first, "Установите ""галку"" для включения sms-оповещения на пользователя перед тревожным звонокм. Если снять, то сначала тревожный звонок, а потом sms.")
            ToolTip1.SetToolTip(CheckBox_owner_ring, "Установите ""галку"" для включения звонка пользователю при тревоге")
            ToolTip1.SetToolTip(CheckBox_owner_timeout, "Установите ""галку"" для отключения ограничения длительности соединения при входящем звонке пользователя")
            ToolTip1.SetToolTip(CheckBox_owner_arm_callback, "Установите ""галку"" для включения обратного ""короткого"" звонка с прибора на пользователя в случае постановки на охрану звонком без соединения.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_arm, "Установите ""галку"" для включения sms-оповещения на пользователя при постановке в охрану любой из доступной ему группы, также будут приходить смс и при ошибке постановки.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_disarm, "Установите ""галку"" для включения sms-оповещения на пользователя при снятии с охраны любой из доступной ему группы")
            ToolTip1.SetToolTip(CheckBox_owner_sms_jumming, "Установите ""галку"" для включения sms-оповещения на пользователя при попытке глушения GSM-сигнала. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА БЫТОВОЙ ШУМ ИЛИ ВНУТРИСЕТЕВЫЕ ПОМЕХИ.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_fraud, "Установите ""галку"" для включения sms-оповещения на пользователя при попытке подбора секретного кода управления. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА SMS-СПАМ ОПЕРАТОРА СВЯЗИ.")
            ToolTip1.SetToolTip(CheckBox_sms_owner_denied, "Установите ""галку"" для блокировки доступа к sms-управлению для этого пользователя - не будут выполнятся sms-команды от него")
            ToolTip1.SetToolTip(CheckBox_dtmf_owner_denied, "Установите ""галку"" для блокировки доступа к DTMF-управлению для этого пользователя - не будут выполнятся DTMF-команды от него")

            ' The same label-then-eight-checkboxes pattern now applies to the key group row. The
            ' label gets a summary, and each check box gets a numbered variant.
            str = "Установка доступа (вкл/выкл охраны) ключа к определенным охранным группам"
            ToolTip1.SetToolTip(Label_IButton_gr, str)
            str = "Установите ""галку"" для доступа ключа к группе-"
            ToolTip1.SetToolTip(CheckBox_IButton_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_IButton_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_IButton_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_IButton_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_IButton_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_IButton_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_IButton_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_IButton_gr8, str + "8")

            ' The output selector for keys and its caption share one text. The text asks the user
            ' to set that output to normal mode with a suitable pulse length in its own settings.
            str = "При необходимости укажите выход управления, а в его настройках установите ""обычный режим"" и необходимую длину импульса."
            ToolTip1.SetToolTip(Label_ibutton_out, str)
            ToolTip1.SetToolTip(ComboBox_ibutton_out, str)
            ' Per the text, with split mode on, a touch shorter than 1.5 s drives the output and a
            ' touch longer than 3 s drives arming. With it off, both act together.
            ToolTip1.SetToolTip(CheckBox_ibutton_multimode, "Установите ""галку"" для раздельного управления охраной и выходом: при касании ключа длительностью до 1.5 секунд будет управление выходом, а при касании ключа более 3 секунд - охраной. Иначе - синхронное управление.")
            ' The pass-through, 24-hour and silent flags for wired inputs each carry a full mode
            ' description. Their wireless and extension counterparts further down reuse the same
            ' wording.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            ' A delay of 0 means no delay, per the text. Any other value gives the user that long
            ' to disarm before the alarm notification fires.
            str = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(ComboBox_vxod_delay, str)
            ToolTip1.SetToolTip(Label_vxod_delay, str)
            ' Unlike most pairs, the type label and the type combo box get different texts here:
            ' an instruction on the label and a short heading on the list. The mode label and
            ' combo box that follow do the same.
            ToolTip1.SetToolTip(Label_vxod_type, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "Режимы входа")
            ' Wired input membership reuses the prefix-plus-digit scheme, giving CheckBox_vxod_gr1
            ' through CheckBox_vxod_gr8 texts ending in 1 to 8.
            str = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8, str + "8")

            ' The filter length is in 10 ms units, so an entry of 50 means the input must hold its
            ' new state for 500 ms before the change is accepted.
            str = "Установить время (одна единица 10 милисекунд), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len, str)
            ToolTip1.SetToolTip(Label_filtr_len, str)

            ' The battery filter uses the same 10 ms unit. For example, 300 means the voltage must
            ' stay below 11 V for 3 s before the battery is treated as discharged.
            str = "Установить время (одна единица 10 милисекунд), напротяжении которого АКБ должен непрерывно находится в состоянии с напряжением ниже 11В, в результате чего принимается решение о его разряде"
            ToolTip1.SetToolTip(TextBox_filtr_AKB_len, str)
            ToolTip1.SetToolTip(Label_filtr_AKB_len, str)

            ' The capacity combo box has no caption pairing here; only the list itself gets a
            ' hint.
            ToolTip1.SetToolTip(ComboBox_acc_capacity, "Укажите емкость применяемой резервной 12В АКБ")

            ' The threshold is in 100 mV units. With 133 (13.3 V), a supply of 13.8 V counts as
            ' mains present and 12.9 V as mains absent. Per the text, 0 selects the internal power
            ' supply mode instead.
            str = "При использовании внешнего ББП и резервной АКБ необходимо установить напряжение внешнего питания прибора для анализа состояния 220В. Одна единица 100 миливольт, например, значение 133 (13.3В). Если питание прибора выше этого значения, то 220В есть, а если ниже - нет. Значение 0 - использование внутреннего ББП с АКБ (MIDALIO-U2/PRO)."
            ToolTip1.SetToolTip(TextBox_external_bbp, str)
            ToolTip1.SetToolTip(Label_external_bbp, str)

            ' These two check boxes describe opposite uses of one terminal: analog input-1 or the
            ' case tamper. Each hint tells the user what ticking that box chooses.
            ToolTip1.SetToolTip(CheckBox_adc1, "Установите ""галку"", если вместо Тампера вскрытия прибора необходим Аналоговый вход-1")
            ToolTip1.SetToolTip(CheckBox_tamper, "Установите ""галку"", если вместо Аналогового входа-1 необходим Тампер вскрытия прибора")
            ' The post-alarm pause is in whole seconds, unlike the 10 ms filter units above, so a
            ' value of 5 ignores changes on that input for five seconds after it triggers.
            str = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout, str)
            ToolTip1.SetToolTip(Label_vxod_timeout, str)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            ' NORMAL and ALARM conditions are chosen in ComboBox_invert. The label and list share
            ' one description rather than the label carrying an instruction.
            str = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert, str)
            ToolTip1.SetToolTip(ComboBox_invert, str)
            ToolTip1.SetToolTip(CheckBox_sms_vxod, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod, "Установите ""галку"" для оповещения звонком при нарушении входа")
            ' The wireless sensor block starts here. Its 24-hour text adds that fire sensors and
            ' panic buttons are treated as 24-hour regardless of the box, because the device
            ' detects those sensor types itself.
            ToolTip1.SetToolTip(CheckBox_radio_proxodnoi, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_radio_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик. Пожарный датчик и тревожная кнопка ВСЕГДА будут ""КРУГЛОСУТОЧНЫЕ"", не зависимо от положения этого выключателя, ибо происходит автоматическое определение этих датчиков")
            ToolTip1.SetToolTip(CheckBox_radio_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            ' Wireless delay follows the same rule as wired delay: 0 turns the delay off.
            str = "Установить для беспроводного датчика задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого датчика на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(ComboBox_radio_delay, str)
            ToolTip1.SetToolTip(Label_radio_delay, str)
            str = "Установите ""галку"" для принадлежности беспроводного датчика к группе-"
            ToolTip1.SetToolTip(CheckBox_radio_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_radio_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_radio_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_radio_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_radio_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_radio_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_radio_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_radio_gr8, str + "8")

            ' The keyfob rows get hints only on their three labels, one per fob button (arm,
            ' disarm, home). No per-checkbox texts are set for them in this method.
            ToolTip1.SetToolTip(Label_brelok_Arm, "Установите Группы для постановки в охрану кнопкой ""Закрытый замок"" брелока")
            ToolTip1.SetToolTip(Label_brelok_Disarm, "Установите Группы для снятия с охраны кнопкой ""Открытый замок"" брелока")
            ToolTip1.SetToolTip(Label_brelok_home, "Установите Группы для постановки в охрану кнопкой ""Домик"" брелока")

            ' The repeat filter is in seconds. With 10, identical events arriving from wireless
            ' sensors within ten seconds of each other are ignored.
            str = "Установить время паузы (в секундах), напротяжении которой прибор не будет реагировать на одинаковые, подряд идущие события от беспроводных датчиков"
            ToolTip1.SetToolTip(TextBox_radio_timeout, str)
            ToolTip1.SetToolTip(Label_radio_timeout, str)

            ' Tmin and Tmax each trigger an SMS when the reading crosses them in either direction.
            ' For example, with Tmin at 5, a fall from 6 to 4 and a later rise from 4 to 6 both
            ' notify.
            str = "Если показания беспроводного датчика температуры пересекают значение Тмин в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_radio_Tmin, str)
            ToolTip1.SetToolTip(TextBox_radio_Tmin, str)
            str = "Если показания беспроводного датчика температуры пересекают значение Тмакс в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_radio_Tmax, str)
            ToolTip1.SetToolTip(TextBox_radio_Tmax, str)
            ' A Tn of 99 leaves thermostat control off. Any other value, such as 22, makes the
            ' chosen output hold that temperature.
            str = "Если не равно 99, то включается режим термостатирования соответвующего пользовательского выхода для поддержания заданной температуры Тн"
            ToolTip1.SetToolTip(Label_radio_Tn, str)
            ToolTip1.SetToolTip(TextBox_radio_Tn, str)

            ' The thermostat output, like the key output earlier, must be set to normal mode in
            ' its own settings for this to work, as the text instructs.
            str = "Укажите выход термостатирования, а в его настройках установите ""обычный режим"""
            ToolTip1.SetToolTip(Label_radio_out, str)
            ToolTip1.SetToolTip(ComboBox_radio_out, str)

            ' In HEAT mode the output switches on below Tn and off only after the temperature
            ' stays at or above Tn for more than 3 minutes. COOL mode mirrors this above Tn.
            ToolTip1.SetToolTip(ComboBox_radio_ohlazhdenie, "Укажите режим термостатирования: НАГРЕВ (выход включается при понижении Т ниже Тн и выключается при Т>=Тн более 3 минут) либо ОХЛАЖДЕНИЕ (выход включается при превышении Т выше Тн и выключается при Т<=Тн более 3 минут)")

            ToolTip1.SetToolTip(CheckBox_sms_radio, "Выключатель sms-оповещения при нарушении датчика")
            ToolTip1.SetToolTip(CheckBox_ring_radio, "Выключатель оповещения звонком при нарушении датчика")
            ' The server-event step for temperature is in whole degrees Celsius, 1 to 255. With 2,
            ' a sensor at 20 reports again once it reaches 22 or 18.
            str = "Величина изменения температуры термодатчика для генерации событий на сервер о изменении Т. Значения от 1 до 255 градусов Цельсия"
            ToolTip1.SetToolTip(Label_radio_hyst, str)
            ToolTip1.SetToolTip(TextBox_radio_hyst, str)

            ' The wired temperature sensor block repeats the wireless one. The 24-hour and silent
            ' texts add that the alarm here means going above Tmax or below Tmin.
            ToolTip1.SetToolTip(CheckBox_termo_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге (превышение выше Тмакс или понижение ниже Тмин) как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_termo_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге (превышение выше Тмакс или понижение ниже Тмин) без сигнала Сирены")
            str = "Установите ""галку"" для принадлежности термодатчика к группе-"
            ToolTip1.SetToolTip(CheckBox_termo_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_termo_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_termo_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_termo_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_termo_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_termo_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_termo_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_termo_gr8, str + "8")

            ' These Tmin, Tmax and Tn texts match the wireless versions except that they name the
            ' wired addressable sensor. The same 99 rule for Tn applies.
            str = "Если показания адресного датчика температуры пересекают значение Тмин в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_termo_Tmin, str)
            ToolTip1.SetToolTip(TextBox_termo_Tmin, str)
            str = "Если показания адресного датчика температуры пересекают значение Тмакс в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_termo_Tmax, str)
            ToolTip1.SetToolTip(TextBox_termo_Tmax, str)
            str = "Если не равно 99, то включается режим термостатирования соответвующего пользовательского выхода для поддержания заданной температуры Тн"
            ToolTip1.SetToolTip(Label_termo_Tn, str)
            ToolTip1.SetToolTip(TextBox_termo_Tn, str)

            str = "Укажите выход термостатирования, а в его настройках установите ""обычный режим"""
            ' The thermostat output and mode controls for wired sensors are named ds1820 but reuse
            ' the wireless wording unchanged.
            ToolTip1.SetToolTip(Label_ds1820_out, str)
            ToolTip1.SetToolTip(ComboBox_ds1820_out, str)

            ToolTip1.SetToolTip(ComboBox_ds1820_ohlazhdenie, "Укажите режим термостатирования: НАГРЕВ (выход включается при понижении Т ниже Тн и выключается при Т>=Тн более 3 минут) либо ОХЛАЖДЕНИЕ (выход включается при превышении Т выше Тн и выключается при Т<=Тн более 3 минут)")

            str = "Величина изменения температуры термодатчика для генерации событий на сервер о изменении Т. Значения от 1 до 255 градусов Цельсия"
            ToolTip1.SetToolTip(Label_termo_hyst, str)
            ToolTip1.SetToolTip(TextBox_termo_hyst, str)

            ' The data-transfer switch gates everything in the server section that follows: APN,
            ' credentials, addresses, protocol and ID.
            ToolTip1.SetToolTip(CheckBox_gprs_on, "Установите ""галку"" для включения передачи данных на сервер.")
            ' Leaving the APN empty is meaningful here. Per the text, the device then tries to
            ' detect the APN from the SIM itself, and manual entry is only needed if that fails.
            str = "Если поле не заполнять, то прибор попытается автоматически определить APN для сим-карт украинских операторов. Если прибору не удается это сделать, то введите APN сим-карты вручную"
            ToolTip1.SetToolTip(TextBox_APN, str)
            ToolTip1.SetToolTip(Label_APN, str)
            ' The GPRS username and password texts note that operators usually do not use them.
            ' Both fields may normally stay empty.
            str = "Ім'я користувача для доступу sim-карти в інтернет. Зазвичай оператори не використовують."
            ToolTip1.SetToolTip(TextBox_gprs_username, str)
            ToolTip1.SetToolTip(Label_gprs_username, str)
            str = "Пароль для доступу sim-карти в інтернет. Зазвичай оператори не використовують."
            ToolTip1.SetToolTip(TextBox_gprs_password, str)
            ToolTip1.SetToolTip(Label_gprs_password, str)
            ' The first server address accepts either an IP address or a domain name. Its TCP port
            ' is described separately just below.
            str = "IP-адреса або доменне ім'я серверу збору даних з ПО DeviceManager.NET"
            ToolTip1.SetToolTip(TextBox_Server1, str)
            ToolTip1.SetToolTip(Label_server1, str)
            str = "TCP-порт серверу"
            ToolTip1.SetToolTip(TextBox_port, str)
            ToolTip1.SetToolTip(Label_port1, str)
            ' The second server pair takes its own address and port. The text gives 31200 as an
            ' example port.
            str = "Адрес-2 или доменное имя сервера для приема данных от прибора, например, server.devicevendor.example"
            ToolTip1.SetToolTip(TextBox_Server2, str)
            ToolTip1.SetToolTip(Label_server2, str)
            str = "Порт-2 сервера, например, 31200"
            ToolTip1.SetToolTip(TextBox_Port2, str)
            ToolTip1.SetToolTip(Label_port2, str)

            ' The protocol choice and the device ID work together: the ID is sent in whatever
            ' format the protocol combo box selects.
            str = "Укажите формат передачи данных на сервер."
            ToolTip1.SetToolTip(Label_protocol, str)
            ToolTip1.SetToolTip(ComboBox_protocol, str)
            str = "Укажите ID прибора для передачи данных на сервер по выбранному протоколу"
            ToolTip1.SetToolTip(Label_ID, str)
            ToolTip1.SetToolTip(TextBox_ID, str)
            str = "Укажите часовой пояс места установки прибора."
            ToolTip1.SetToolTip(Label_timezone, str)
            ToolTip1.SetToolTip(ComboBox_timezone, str)

            ' The base Wi-Fi text is completed from the device type currently selected. It is
            ' built once here and then shared by all four Wi-Fi controls.
            str = "Укажите SSID и пароль вашей WiFi сети при использовании модуля ESP8266."
            ' When SelectedIndex is 5, the suffix warns that output-4 becomes unavailable with the
            ' Wi-Fi module in use.
            If ComboBox_device_type.SelectedIndex = 5 Then str += " При этом будет недоступен выход-4."
            ' When SelectedIndex is 3, a longer list of unavailable outputs and inputs is
            ' appended. The two conditions cannot both hold, so at most one suffix is added; with
            ' no selection (-1) the base text stays as it is.
            If ComboBox_device_type.SelectedIndex = 3 Then str += " При этом будут недоступны выход-4,-5, вход-7,-8, выход-7,-8 ext-0 и вход-4,-5 ext-0."
            ' Both labels and both text boxes share the finished string, so SSID and password
            ' explain the same hardware trade-off.
            ToolTip1.SetToolTip(Label_wifi_password, str)
            ToolTip1.SetToolTip(TextBox_SSID, str)
            ToolTip1.SetToolTip(TextBox_wifi_password, str)
            ToolTip1.SetToolTip(Label_wifi_ssid, str)

            ' The arming-check options differ in effect. The two control boxes allow arming but
            ' send a silent alarm for a violated sensor, while CheckBox_block_arm refuses to arm
            ' at all until the violation is cleared.
            ToolTip1.SetToolTip(CheckBox_arm_wire_control, "Установите ""галку"" для оповещения о нарушенном входе в момент постановки в охрану. Если установлено, то при нарушенном состоянии входа в момент постановки в охрану будет тихое тревожное оповещение сразу же после постановки в охрану")
            ToolTip1.SetToolTip(CheckBox_arm_wireless_control, "Установите ""галку"" для оповещения о нарушенном радиогерконе в момент постановки в охрану. Если установлено, то при нарушенном состоянии радиогеркона в момент постановки в охрану будет тихое тревожное оповещение сразу же после постановки в охрану")
            ToolTip1.SetToolTip(CheckBox_block_arm, "Установите ""галку"" для блокировки постановки на охрану при нарушенных датчиках. Если установлено, то при нарушенных датчиках в момент произведения попытки постановки на охрану, не произойдет постановка на охрану. Устраните нарушение, повторите попытку постановки на охрану.")
            ' Clearing the buffer on disarm drops queued events. With the box unticked, every
            ' event that happened before disarming is still sent out by SMS.
            ToolTip1.SetToolTip(CheckBox_clear_buffer, "Установите ""галку"" для очистки буфера сообщений при снятии охраны. Если не установлено, то все состоявшиеся события до момента снятия охраны будут доставлены пользователям с помощью sms")
            ToolTip1.SetToolTip(CheckBox_arm_silent, "Установите ""галку"" для выключения сигналов Сирены при постановке/снятии охраны")

            ' All three secret-code texts require exactly four digits. That is stated only to the
            ' user; no length check happens in this method.
            str = "Секретный код Администратора для управления прибором (через смс, клавиатуру ОКО-КВ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ToolTip1.SetToolTip(TextBox_code, str)
            ToolTip1.SetToolTip(Label_code, str)
            str = "Секретный код снятия с охраны ""ПОД ПРИНУЖДЕНИЕМ"" (через смс, клавиатуру ОКО-КВМ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!! Применяется при вынужденном снятии охраны под принуждением третих лиц."
            ToolTip1.SetToolTip(TextBox_force_code, str)
            ToolTip1.SetToolTip(Label_force_code, str)
            str = "Секретный код исключительно для постановки/снятия охраны (через смс, клавиатуру ОКО-КВМ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ToolTip1.SetToolTip(TextBox_oko_kb_code, str)
            ToolTip1.SetToolTip(Label_oko_kb_code, str)

            ' The default 1-Wire arming delay text covers both keys and a relay keypad.
            str = "Установить задержку постановки на охрану по входу (ключи IButton или релейная клавиатура) - порт 1Wire"
            ' For SelectedIndex 2 the text is replaced outright (plain assignment, not +=), and
            ' the keypad mention is dropped. Its label and delay combo box then show keys only.
            If ComboBox_device_type.SelectedIndex = 2 Then str = "Установить задержку постановки на охрану ключами IButton - порт 1Wire"
            ToolTip1.SetToolTip(Label_1W_arm_delay, str)
            ' The mode combo box gets its own literal between the two uses of str. That does not
            ' disturb str, which still holds the delay text for the next call.
            ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "Режим работы входа постановки на охрану")
            ToolTip1.SetToolTip(ComboBox_1W_arm_delay, str)
            ' The RS485 keypad delay is a separate pair from the 1-Wire delay, so each port can
            ' have its own arming delay.
            str = "Установить задержку постановки на охрану клавиатурой ОКО-КВ - порт RS485"
            ToolTip1.SetToolTip(Label_485_arm_delay, str)
            ToolTip1.SetToolTip(ComboBox_485_arm_delay, str)
            ' The siren length is in seconds, unlike output pulse lengths further down, which use
            ' 100 ms units.
            str = "Длительность звучания сигнала Сирены при тревоге в секундах"
            ToolTip1.SetToolTip(TextBox_Sirena_Len, str)
            ToolTip1.SetToolTip(Label_sirena_len, str)

            ' The armed-state check boxes are written as full literals per group instead of prefix
            ' plus digit. The resulting texts follow the same numbering 1 to 8.
            ToolTip1.SetToolTip(Label_armed_gr, "Состояние охраны Групп при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr1, "Состояние охраны Группы-1 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr2, "Состояние охраны Группы-2 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr3, "Состояние охраны Группы-3 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr4, "Состояние охраны Группы-4 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr5, "Состояние охраны Группы-5 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr6, "Состояние охраны Группы-6 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr7, "Состояние охраны Группы-7 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr8, "Состояние охраны Группы-8 при считывании/записи настроек")

            ' These two boxes apply to numbers not on the user list, whereas the earlier per-user
            ' denial boxes apply to one listed user.
            ToolTip1.SetToolTip(CheckBox_sms_not_owner_denied, "Установите ""галку"" для блокировки доступа к sms-управлению для чужих номеров - не будут выполнятся sms-команды от них")
            ToolTip1.SetToolTip(CheckBox_dtmf_not_owner_denied, "Установите ""галку"" для блокировки доступа к DTMF-управлению для чужих номеров - не будут выполнятся DTMF-команды от них")

            ' A count of 0 disables the siren beeps on jamming. A count of 3 gives three short
            ' siren pulses each time jamming is detected.
            str = "Количество коротких сигналов выхода Сирена при попытке глушения GSM-сигнала. 0 - выключено. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА БЫТОВОЙ ШУМ ИЛИ ВНУТРИСЕТЕВЫЕ ПОМЕХИ."
            ToolTip1.SetToolTip(TextBox_jumming_beep, str)
            ToolTip1.SetToolTip(Label_jumming_beep, str)

            ' The balance threshold and USSD request texts are passed as duplicate literals to
            ' both the text box and the label, rather than through str. Changing one wording means
            ' editing two places each.
            ToolTip1.SetToolTip(TextBox_balance_level, "Порогове значение баланса для оповещения на пользователя-1 при понижении ниже этого значения. Значени 0 - выключена автоматическая проверка баланса.")
            ToolTip1.SetToolTip(TextBox_balance_ussd, "USSD-запрос для автоматической проверки баланса SIM-карты. Например, Киевстар *111#, МТС *101#")
            ToolTip1.SetToolTip(Label_balance_level, "Порогове значение баланса для оповещения на пользователя-1 при понижении ниже этого значения. Значени 0 - выключена автоматическая проверка баланса.")
            ToolTip1.SetToolTip(Label_balance_ussd, "USSD-запрос для автоматической проверки баланса SIM-карты. Например, Киевстар *111#, МТС *101#")

            ' The arming input and keypad group rows below each use their own prefix with digits 1
            ' to 8 appended.
            str = "Установите ""галку"" для доступа входа постановки/снятия охраны к группе-"
            ToolTip1.SetToolTip(CheckBox_input_group1, str + "1")
            ToolTip1.SetToolTip(CheckBox_input_group2, str + "2")
            ToolTip1.SetToolTip(CheckBox_input_group3, str + "3")
            ToolTip1.SetToolTip(CheckBox_input_group4, str + "4")
            ToolTip1.SetToolTip(CheckBox_input_group5, str + "5")
            ToolTip1.SetToolTip(CheckBox_input_group6, str + "6")
            ToolTip1.SetToolTip(CheckBox_input_group7, str + "7")
            ToolTip1.SetToolTip(CheckBox_input_group8, str + "8")
            str = "Установите ""галку"" для доступа клавиатуры ""ОКО-КВ"" к группе-"
            ToolTip1.SetToolTip(CheckBox_KB_group1, str + "1")
            ToolTip1.SetToolTip(CheckBox_KB_group2, str + "2")
            ToolTip1.SetToolTip(CheckBox_KB_group3, str + "3")
            ToolTip1.SetToolTip(CheckBox_KB_group4, str + "4")
            ToolTip1.SetToolTip(CheckBox_KB_group5, str + "5")
            ToolTip1.SetToolTip(CheckBox_KB_group6, str + "6")
            ToolTip1.SetToolTip(CheckBox_KB_group7, str + "7")
            ToolTip1.SetToolTip(CheckBox_KB_group8, str + "8")

            ' The pulse-counter timeout ranges from 0 to 255 seconds. With 30, the event goes to
            ' the server 30 s after the last pulse; 0 disables the event.
            str = "После прекращения поступления импульсов напротяжении указанного таймаута (от 0 до 255 секунд) происходит передача данных на сервер с событием ""Изменение импульсов"". Значение 0 - выключено формирование данного события."
            ToolTip1.SetToolTip(TextBox_counters_timeout_len, str)
            ToolTip1.SetToolTip(Label_counters_timeout_len, str)

            ' The output pulse is in 100 ms units, so 30 gives a 3 s pulse. 0 makes the output
            ' stay on until switched off.
            str = "Длительность активного состояния выхода при его включении, то есть выход выдает импульс заданной длины (одна единица равна 100 милисекунд). Если равно 0, то выход бистабильный (не выключается автоматически)"
            ToolTip1.SetToolTip(TextBox_output_len, str)
            ToolTip1.SetToolTip(Label_output_len, str)
            ' The output group prefix is just the word for group plus a hyphen, so the texts read
            ' "group-1" to "group-8" with no instruction.
            str = "Группа-"
            ToolTip1.SetToolTip(CheckBox_output_gr1, str + "1")
            ToolTip1.SetToolTip(CheckBox_output_gr2, str + "2")
            ToolTip1.SetToolTip(CheckBox_output_gr3, str + "3")
            ToolTip1.SetToolTip(CheckBox_output_gr4, str + "4")
            ToolTip1.SetToolTip(CheckBox_output_gr5, str + "5")
            ToolTip1.SetToolTip(CheckBox_output_gr6, str + "6")
            ToolTip1.SetToolTip(CheckBox_output_gr7, str + "7")
            ToolTip1.SetToolTip(CheckBox_output_gr8, str + "8")
            ' Two kinds of group binding exist for an output. Alarm groups switch it on for the
            ' pulse length when any of their sensors alarms. Armed groups keep it on while any of
            ' them is armed and switch it off only when all are disarmed.
            ToolTip1.SetToolTip(Label_output_group_trevoga, "Установите Группы. В случае возникновения тревоги любого из датчиков этих Групп выход автоматически включается на указанную длительность")
            ToolTip1.SetToolTip(Label_output_group_armed, "Установите Группы. В случае постановки на охрану любой из этих Групп выход автоматически включается, а выключается, когда снята охрана для всех этих Групп ")

            ToolTip1.SetToolTip(Label_output_function, "Установите режим работы выхода")
            ToolTip1.SetToolTip(Label_check_group, "Установите Группы")
            ToolTip1.SetToolTip(Label_wired_vxod, "Установите проводные входа")
            ' In inverted mode an active output removes the minus and an inactive one applies it,
            ' the reverse of normal operation.
            ToolTip1.SetToolTip(CheckBox_invert_output, "Установите ""галку"", если необходим инверсный режим работы выхода, тоесть в состоянии ВКЛ (активен) он убирает минус, а в состоянии ВЫКЛ (не активен) - подает минус")

            str = "Состояние выхода при считывании/записи настроек"
            ToolTip1.SetToolTip(CheckBox_output_state, str)
            ToolTip1.SetToolTip(Label_output_state, str)

            ' The wireless socket code is five binary digits matching the socket's first five DIP
            ' switches, for example 10110. Switches 6 to 9 then pick which of outputs 1 to 4 each
            ' socket follows.
            str = "Если используется приемопередатчик TRX-PRO, то есть возможность управления радиорозетками типа Expert light FHT-6868 (или аналогичные) в количестве до 4 штук. Синхронно с ВКЛ/ВЫКЛ выходов-1..-4, которые настроены как ""обычный режим"" или ""имитация присутствия"", будут также ВКЛ/ВЫКЛ радиорозетки-1..-4. Введите положение первых 5-ти дип-переключателей на радиорозетке - это есть код радиопередатчика пульта управления розетками (0-выкл, 1-вкл, вводить все 5 разрядов). Кроме этого, в розетке-1 установите 6-ой переключатель в положение ВКЛ, а 7,8,9,10 ВЫКЛ, в розетке-2: 7-ой ВКЛ, 6,8,9,10 ВЫКЛ, в розетке-3: 8-ой ВКЛ, 6,7,9,10 ВЫКЛ, в розетке-4: 9-ый ВКЛ, 6,7,8,10 ВЫКЛ."
            ToolTip1.SetToolTip(TextBox_tx_code, str)
            ToolTip1.SetToolTip(Label_tx_code, str)

            ' An output only follows a timetable if that timetable is configured and the device
            ' clock is synchronised over GPRS, per the text.
            str = "При необходимости укажите Расписание, по которому будет работать выход (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_output_timetable, str)
            ToolTip1.SetToolTip(Label_output_timetable, str)

            ' The signal level reads in CINR units: above 20 is high, 10 to 20 satisfactory, below
            ' 10 poor. A reading of 15 therefore counts as satisfactory. Two labels get identical
            ' literals.
            ToolTip1.SetToolTip(Label_GSM_level, "Рівень GSM-сигнала в CINR одиницях: вище 20 - ВИСОКИЙ рівень, від 10 до 20 - ЗАДОВІЛЬНИЙ, нижче 10 - НЕ ЗАДОВІЛЬНИЙ")
            ToolTip1.SetToolTip(Label_GSM_level_, "Рівень GSM-сигнала в CINR одиницях: вище 20 - ВИСОКИЙ рівень, від 10 до 20 - ЗАДОВІЛЬНИЙ, нижче 10 - НЕ ЗАДОВІЛЬНИЙ")

            ' One remote-monitoring text is shared by eight controls: IMEI, code, server fields,
            ' their labels, the connect button and the connection label. The text also says the
            ' device must already be set to report to that server.
            str = "Введите IMEI, секретный код управления прибора, тср-сервер (monitor.devicevendor.example - это тср-сервер ОКО) и нажмиту кнопку Соединиться для удаленного мониторинга текущего состояния прибора. Используется интернет, прибор предварительно должен быть настроен на этот ТСР-сервер (по умолчанию тср-сервер monitor.devicevendor.example)."
            ToolTip1.SetToolTip(TextBox_imei, str)
            ToolTip1.SetToolTip(Label_imei, str)
            ToolTip1.SetToolTip(TextBox_code_, str)
            ToolTip1.SetToolTip(TextBox_tcp_server, str)
            ToolTip1.SetToolTip(Label_code, str)
            ToolTip1.SetToolTip(Label_tcp_server, str)
            ToolTip1.SetToolTip(Button_server, str)
            ToolTip1.SetToolTip(Label_connection, str)

            ' The _ext output controls repeat the main output texts word for word: the same 100 ms
            ' pulse unit, group prefix, alarm and armed binding, inversion and timetable hints.
            str = "Длительность активного состояния выхода при его включении, то есть выход выдает импульс заданной длины (одна единица равна 100 милисекунд). Если равно 0, то выход бистабильный (не выключается автоматически)"
            ToolTip1.SetToolTip(TextBox_output_len_ext, str)
            ToolTip1.SetToolTip(Label_output_len_ext, str)
            str = "Группа-"
            ToolTip1.SetToolTip(CheckBox_output_gr1_ext, str + "1")
            ToolTip1.SetToolTip(CheckBox_output_gr2_ext, str + "2")
            ToolTip1.SetToolTip(CheckBox_output_gr3_ext, str + "3")
            ToolTip1.SetToolTip(CheckBox_output_gr4_ext, str + "4")
            ToolTip1.SetToolTip(CheckBox_output_gr5_ext, str + "5")
            ToolTip1.SetToolTip(CheckBox_output_gr6_ext, str + "6")
            ToolTip1.SetToolTip(CheckBox_output_gr7_ext, str + "7")
            ToolTip1.SetToolTip(CheckBox_output_gr8_ext, str + "8")
            ToolTip1.SetToolTip(Label_output_group_trevoga_ext, "Установите Группы. В случае возникновения тревоги любого из датчиков этих Групп выход автоматически включается на указанную длительность")
            ToolTip1.SetToolTip(Label_output_group_armed_ext, "Установите Группы. В случае постановки на охрану любой из этих Групп выход автоматически включается, а выключается, когда снята охрана для всех этих Групп ")

            ToolTip1.SetToolTip(Label_output_function_ext, "Установите режим работы выхода")
            ToolTip1.SetToolTip(Label_check_group_ext, "Установите Группы")
            ToolTip1.SetToolTip(CheckBox_invert_output_ext, "Установите ""галку"", если необходим инверсный режим работы выхода, тоесть в состоянии ВКЛ (активен) он убирает минус, а в состоянии ВЫКЛ (не активен) - подает минус")

            str = "При необходимости укажите Расписание, по которому будет работать выход (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_output_timetable_ext, str)
            ToolTip1.SetToolTip(Label_output_timetable_ext, str)

            ' The _ext input block mirrors the wired input block. Its delay is a
            ' TextBox_vxod_delay_ext rather than a combo box, and the delay text with its
            ' 0-means-off rule is the same.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi_ext, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h_ext, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent_ext, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            str = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(TextBox_vxod_delay_ext, str)
            ToolTip1.SetToolTip(Label_vxod_delay_ext, str)
            ToolTip1.SetToolTip(Label_vxod_type_ext, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode_ext, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "Режимы входа")
            str = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1_ext, str + "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2_ext, str + "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3_ext, str + "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4_ext, str + "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5_ext, str + "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6_ext, str + "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7_ext, str + "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8_ext, str + "8")
            ' The _ext filter text states a range of 0 to 255 in 10 ms units. At most that is 2.55
            ' s of required stable state.
            str = "Установить время (одна единица 10 милисекунд, диапазон 0..255), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len_ext, str)
            ToolTip1.SetToolTip(Label_filtr_len_ext, str)
            str = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout_ext, str)
            ToolTip1.SetToolTip(Label_vxod_timeout_ext, str)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event_ext, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            str = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert_ext, str)
            ToolTip1.SetToolTip(ComboBox_invert_ext, str)
            ToolTip1.SetToolTip(CheckBox_sms_vxod_ext, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod_ext, "Установите ""галку"" для оповещения звонком при нарушении входа")

            ' The _ext0 input block repeats the _ext block control for control, so a wording
            ' change meant for all inputs has to be made three times in this method.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi_ext0, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h_ext0, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent_ext0, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            str = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(TextBox_vxod_delay_ext0, str)
            ToolTip1.SetToolTip(Label_vxod_delay_ext0, str)
            ToolTip1.SetToolTip(Label_vxod_type_ext0, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode_ext0, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "Режимы входа")
            str = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1_ext0, str + "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2_ext0, str + "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3_ext0, str + "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4_ext0, str + "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5_ext0, str + "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6_ext0, str + "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7_ext0, str + "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8_ext0, str + "8")
            ' As in the _ext block, a filter value of 100 here means one second of stable state
            ' before the change is accepted.
            str = "Установить время (одна единица 10 милисекунд, диапазон 0..255), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len_ext0, str)
            ToolTip1.SetToolTip(Label_filtr_len_ext0, str)
            str = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout_ext0, str)
            ToolTip1.SetToolTip(Label_vxod_timeout_ext0, str)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event_ext0, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            str = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert_ext0, str)
            ToolTip1.SetToolTip(ComboBox_invert_ext0, str)
            ToolTip1.SetToolTip(CheckBox_sms_vxod_ext0, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod_ext0, "Установите ""галку"" для оповещения звонком при нарушении входа")

            ' The timetable grid is explained only through its label: the user clicks cells by
            ' weekday and time, and green marks a cell as on.
            ToolTip1.SetToolTip(Label_timetable, "Для установки расписания укажите мышкой необходимые клетки, соответственно выбранного дня недели и времени. Зеленый цвет - включено.")

            ' Analog input groups reuse the prefix-plus-digit scheme for the eight check boxes.
            str = "Установите ""галку"" для принадлежности аналогового входа к группе-"
            ToolTip1.SetToolTip(CheckBox_adc_group1, str + "1")
            ToolTip1.SetToolTip(CheckBox_adc_group2, str + "2")
            ToolTip1.SetToolTip(CheckBox_adc_group3, str + "3")
            ToolTip1.SetToolTip(CheckBox_adc_group4, str + "4")
            ToolTip1.SetToolTip(CheckBox_adc_group5, str + "5")
            ToolTip1.SetToolTip(CheckBox_adc_group6, str + "6")
            ToolTip1.SetToolTip(CheckBox_adc_group7, str + "7")
            ToolTip1.SetToolTip(CheckBox_adc_group8, str + "8")
            ' Vmin is in 0.1 V units, 0 to 255. For example, 120 means 12.0 V, and crossing it
            ' either way sends an SMS after a 2.5 s filter.
            str = "Значение Vmin (от 0 до 255, цена единицы 0.1В). Если показания аналогового входа пересекают значение Vmin в любую сторону (повышение/понижение), то происходит sms-оповещение. Длина фильтра 2.5 сек."
            ToolTip1.SetToolTip(Label_adc_Vmin, str)
            ToolTip1.SetToolTip(TextBox_adc_Vmin, str)
            ' Vmax uses the same units, but 0 turns Vmax checking off. With Vmin 110 and Vmax 140,
            ' the band is 11.0 V to 14.0 V.
            str = "Значение Vmax (от 0 до 255, цена единицы 0.1В, значение 0 - выключен контроль Vmax). Если показания аналогового входа пересекают значение Vmax в любую сторону (повышение/понижение), то происходит sms-оповещение. Длина фильтра 2.5 сек."
            ToolTip1.SetToolTip(Label_adc_Vmax, str)
            ToolTip1.SetToolTip(TextBox_adc_Vmax, str)
            ' The chosen output stays active while the analog voltage lies between Vmin and Vmax.
            ' With the band above, 12.5 V would keep it on.
            str = "При необходимости укажите управляемый выход, который будет в активном состоянии при напряжении аналогового входа между Vmin и Vmax."
            ToolTip1.SetToolTip(Label_adc_output, str)
            ToolTip1.SetToolTip(ComboBox_adc_output, str)

            ' Sync mode ties a socket to a wired output in normal or presence-simulation mode.
            ' Switching that output then switches the socket too.
            str = "Установите ""галку"", если необходима синхронная работа розетки с проводным выходом контроллера, который настроен как ""обычный режим"" или ""имитация присутствия"", тоесть при управлении этим выходом будет автоматически управляться розетка."
            ToolTip1.SetToolTip(CheckBox_expert_sync_out, str)
            str = "При необходимости укажите Расписание, по которому будет работать розетка (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_socket_timetable, str)
            ToolTip1.SetToolTip(Label_socket_timetable, str)
            str = "Если используется приемопередатчик TRX-PRO, то есть возможность управления радиорозетками типа Expert light FHT-6868 (или аналогичные) в количестве до 32 штук."
            ToolTip1.SetToolTip(Label_expert_dip, str)
            ' The DIP code hints are attached to the group boxes, not to the check boxes inside
            ' them. Ticked means the switch is on and unticked means off.
            str = "Введите положение дип-переключателей-1..5 на радиорозетке - это есть код радиопередатчика пульта управления розетками (нет галки-ВЫКЛ, есть галка-ВКЛ)."
            ToolTip1.SetToolTip(GroupBox_expert_code, str)
            ' Switches 6 to 10 follow a fixed pattern that encodes the socket's number, so the
            ' user copies that pattern rather than choosing freely.
            str = "Установите положение дип-переключателей-6..10 на радиорозетке, согласно фиксированной комбинации ее номера (нет галки-ВЫКЛ, есть галка-ВКЛ)."
            ToolTip1.SetToolTip(GroupBox_expert_number, str)
        Catch ex As Exception
            ' Only the exception message is shown, and the exception is not rethrown. The form
            ' keeps running with the tooltips assigned before the failure.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
