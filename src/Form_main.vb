' Declares the form's shared state rather than its behaviour: settings and flags for FTP, serial
' and TCP links, a synchronized queue for incoming data, per-category configuration arrays, and a
' large table of constants. Most constants are byte offsets into a flat configuration image, and
' many are packed so that one field ends exactly where the next begins. Others are a second,
' separate numbering of indices, item limits, event codes, and numeric modes that each have a
' single-letter command. Code that reads or writes the image should take its positions from these
' constants, so moving or resizing one field means rechecking the field that follows it.
Imports System.Threading
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "GLOBAL VARIABLES"
#Region "FTP"
    Const Version As String = "4.2"
    Const Ver_Date As String = "05.06.2023"
    Const FTP_URI As String = "ftp://files.example/config/"
    Const FTP_USERNAME As String = "device"
    Const FTP_PASSWORD As String = "<FTP_PASSWORD>"
    Dim FTP_done As Boolean
    ''' <summary>
    ''' BLOCK_SIZE of 1024 is half of PAGE_SIZE, which is 2048.
    ''' </summary>
    Const BLOCK_SIZE As Integer = 1024
#End Region
#Region "COM"
    ''' <summary>
    ''' COMconnected and the TCP flags below are Boolean fields with no initializer, so each starts
    ''' as False until code sets it.
    ''' </summary>
    Dim COMconnected As Boolean
#End Region
#Region "TCP"
    Private connected As Boolean
    Private uploadClicked As Boolean
    Private downloadClicked As Boolean
    Private uploadDone As Boolean
    Private downloadDone As Boolean
    Private SWchecked As Boolean
    ''' <summary>
    ''' connClient holds a single client reference kept apart from the clients list, and it is
    ''' Nothing until assigned.
    ''' </summary>
    Private connClient As ConnectedClient
    ' Data queue for incoming data.
    Private DataQueue As Queue = Queue.Synchronized(New Queue)
    Private clients As New List(Of ConnectedClient)
    ''' <summary>
    ''' vbCrLf is the two characters carriage return and line feed, so a line terminator counts as
    ''' two characters when text is measured or split.
    ''' </summary>
    Private Const END_OF_LINE As String = vbCrLf
    ' The name of the online server to make the connection
    Private online_server As String
    ' The port online server is listening
    Private online_server_port As Integer
    ' ClientStarted indicates we started as a client
    Private client_start As Boolean
    ' cmd tags
    Private Const COMMAND_PREF As String = "COMMAND:"
    Private Const COMMAND_END As String = ";"
    ''' <summary>
    ''' REMOVE_CLIENT_GUI through REFRESH_GUI are the distinct codes 0 to 3, one per kind of GUI
    ''' update, and must stay unique so a receiver can tell them apart.
    ''' </summary>
    Private Const REMOVE_CLIENT_GUI As Integer = 0
    Private Const APPEND_OUTPUT As Integer = 1
    Private Const APPEND_INFO As Integer = 2
    Private Const REFRESH_GUI As Integer = 3
#End Region
#End Region

#Region "Config"
    ''' <summary>
    ''' Each per-category array is declared without bounds and stays Nothing until ReDim sizes it,
    ''' so indexing one before that throws NullReferenceException; the *_max constants below hold
    ''' the counts whose names match these arrays.
    ''' </summary>
    Private vxod_cfg() As vxod_str
    Private owner_cfg() As owner_str
    Private radio_cfg() As radio_str
    Private termo_cfg() As termo_str
    Private IButton_cfg() As IButton_str
    Private vyxod_cfg() As vyxod_str
    Private expert_cfg() As expert_str

    ''' <summary>
    ''' The ext_ arrays take two subscripts while the ext0_ arrays take one; with ext_board_max of 4
    ''' and ext_vyxod_max of 8, a grid of those sizes holds 32 entries.
    ''' </summary>
    Private ext_vyxod_cfg(,) As vyxod_str
    Private ext_vxod_cfg(,) As vxod_str
    Private ext_board_type() As Integer
    Private timetable_cfg() As timetable_str
    Private adc_cfg() As adc_str
    Private ext0_vyxod_cfg() As vyxod_str
    Private ext0_vxod_cfg() As vxod_str

    Private sensor As Integer
    Private board As Integer
    Private block As Integer

    Private port As COM_port
    Private File_Name_log As String
    Private File_Name_load As String
    Private IMEI As String
    Private HW As String
    Private SW As String

    ''' <summary>
    ''' Mode starts at 0, which is the value of DebugMode below.
    ''' </summary>
    Private Mode As Integer
    ''' <summary>
    ''' Config is an unsized Byte array, and Config_len is 8193, while the offsets below run from 0
    ''' up to 4092, all inside the first 4096 bytes, which is two PAGE_SIZE pages.
    ''' </summary>
    Private Config() As Byte

    Const PAGE_SIZE As Integer = 2048
    ''' <summary>
    ''' Stored texts are bounded at 32 or 16 characters, while each len_text variant caps shorter
    ''' text at 14.
    ''' </summary>
    Private Const max_vxod_text_len As Integer = 32
    Private Const len_text As Integer = 14
    Private Const max_ext_vxod_text_len As Integer = 16
    Private Const ext_len_text As Integer = 14
    Private Const ext0_len_text As Integer = 14

    Const vxod_start_address As Integer = 0
    ''' <summary>
    ''' Owner names sit in 16-byte slots, and len_owner_name allows 15 characters, one less than a
    ''' slot; with owner_max of 8 the block ends at 512 + 8 × 16 = 640, exactly
    ''' IBUTTON_OUT_ADDRESS_START, so enlarging a slot would overlap that field.
    ''' </summary>
    Const OWNER_NAME_START As Integer = 512
    Const OWNER_NAME_LEN As Integer = 16
    Const len_owner_name As Integer = 15

    ''' <summary>
    ''' From here on, the space a field owns is the gap to the next constant: for example,
    ''' TIMETABLE_24_1 spans 652 to 670, which is 18 bytes, and TIMETABLE_24_7_1 spans 670 to 796,
    ''' which is 126 bytes.
    ''' </summary>
    Const IBUTTON_OUT_ADDRESS_START As Integer = 640
    Const TIMETABLE_24_1_ADDRESS_START As Integer = 652
    Const TIMETABLE_24_7_1_ADDRESS_START As Integer = 670
    Const OUTPUT_TIMETABLE_ADDRESS_START As Integer = 796
    ''' <summary>
    ''' Output, group and filter ADC fields are 3 bytes wide, one per channel since adc_max is 3,
    ''' while V_MIN and V_MAX take 6 bytes each (810 to 816 to 822), two per channel.
    ''' </summary>
    Const ADC_OUT_ADDRESS_START As Integer = 804
    Const ADC_GROUP_ADDRESS_START As Integer = 807
    Const ADC_V_MIN_ADDRESS_START As Integer = 810
    Const ADC_V_MAX_ADDRESS_START As Integer = 816
    Const ADC_FILTR_ADDRESS_START As Integer = 822
    Const TIMEZONE_ADDRESS_START As Integer = 825
    Const EXTRA_CONFIG_ADDRESS_START As Integer = 826
    ''' <summary>
    ''' The Wi-Fi password slot runs from 827 to 912, where the EXT0 block starts, and pass_wifi_len
    ''' caps its text at 23 characters.
    ''' </summary>
    Const PASS_WIFI_ADDRESS_START As Integer = 827
    Const pass_wifi_len As Integer = 23
    ''' <summary>
    ''' Event codes 28 to 38 are consecutive and must not collide with one another;
    ''' TERMO_DS1820_1_EVENT is 42, so 39 to 41 are not taken by this table.
    ''' </summary>
    Const TAMPER_KB1_ALARM_EVENT As Integer = 28
    Const TAMPER_KB1_NORMA_EVENT As Integer = 29
    Const TAMPER_KB2_ALARM_EVENT As Integer = 30
    Const TAMPER_KB2_NORMA_EVENT As Integer = 31
    Const ARMED_EVENT As Integer = 32
    Const DISARMED_EVENT As Integer = 33
    Const EXT_POWER_ON_EVENT As Integer = 34
    Const EXT_POWER_OFF_EVENT As Integer = 35
    Const MAIN_POWER_LOW_EVENT As Integer = 36
    Const TAMPER_ALARM_EVENT As Integer = 37
    Const TAMPER_NORMA_EVENT As Integer = 38

    ''' <summary>
    ''' EXT0 fields differ in width: pulse takes 32 bytes (912 to 944), mode, delay, filter and
    ''' input mode take 8 bytes each, one per item, and group, timeout and timetable take 24 bytes
    ''' each, three per item.
    ''' </summary>
    Const EXT0_OUTPUT_PULSE_ADDRESS_START As Integer = 912
    Const EXT0_OUTPUT_MODE_ADDRESS_START As Integer = 944
    Const EXT0_OUTPUT_GROUP_ADDRESS_START As Integer = 952
    Const EXT0_VXOD_DELAY_ADDRESS_START As Integer = 976
    Const EXT0_VXOD_GROUP_ADDRESS_START As Integer = 984
    Const EXT0_VXOD_FILTR_LEN_ADDRESS_START As Integer = 1008
    Const EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START As Integer = 1016
    Const EXT0_VXOD_MODE_ADDRESS_START As Integer = 1040
    Const EXT0_OUTPUT_TIMETABLE_ADDRESS_START As Integer = 1048
    Const EXT1_OUTPUT_TIMETABLE_ADDRESS_START As Integer = 1072
    Const EXT2_OUTPUT_TIMETABLE_ADDRESS_START As Integer = 1080
    ''' <summary>
    ''' Expert pulse, timetable, code and number each own 32 one-byte slots (1104 to 1136 to 1168,
    ''' then 1248 to 1280 to 1312), matching expert_max of 32, whereas mode has only 16 bytes before
    ''' the group field at 1328.
    ''' </summary>
    Const EXPERT_PULSE_ADDRESS_START As Integer = 1104
    Const EXPERT_TIMETABLE_ADDRESS_START As Integer = 1136
    ''' <summary>
    ''' The SSID text is capped at 15 characters by ssid_wifi_len, within a slot that starts at 1168
    ''' and ends before EXPERT_CODE at 1248.
    ''' </summary>
    Const SSID_WIFI_ADDRESS_START As Integer = 1168
    Const ssid_wifi_len As Integer = 15
    Const EXPERT_CODE_ADDRESS_START As Integer = 1248
    Const EXPERT_NUMBER_ADDRESS_START As Integer = 1280
    Const EXPERT_MODE_ADDRESS_START As Integer = 1312

    Const EXPERT_GROUP_ADDRESS_START As Integer = 1328


    ''' <summary>
    ''' Temperature settings are bounded at 5 to 40, and NO_TEMPERATURE is 128, outside that range,
    ''' so it cannot be confused with a valid setting.
    ''' </summary>
    Const T_MIN As Integer = 5
    Const T_MAX As Integer = 40
    Const NO_TEMPERATURE As Integer = 128

    Const TERMO_DS1820_1_EVENT As Integer = 42
    ''' <summary>
    ''' Thermometer names use 24-byte slots with 23 usable characters; 8 of them end at 1344 + 8 ×
    ''' 24 = 1536, exactly where iButton names begin.
    ''' </summary>
    Const TERMO_NAME_START As Integer = 1344
    Const TERMO_DS1820_NAME_LEN As Integer = 24
    Const len_termo_name As Integer = 23

    ''' <summary>
    ''' Twelve iButton names of 16 bytes end at 1536 + 192 = 1728, which is the start of the radio
    ''' names.
    ''' </summary>
    Const IBUTTON_NAME_START As Integer = 1536
    Const IBUTTON_NAME_LEN As Integer = 16
    Const len_ibutton_name As Integer = 15


    ''' <summary>
    ''' Sixteen radio names of 24 bytes end at 1728 + 384 = 2112, the first alarm field, so the
    ''' three name tables are packed end to end with no spare byte.
    ''' </summary>
    Const RADIO_NAME_START As Integer = 1728
    Const RADIO_SENSOR_NAME_LEN As Integer = 24
    Const len_radio_name As Integer = 23

    Const ALARM_SMS_INPUT_ADDRESS_START As Integer = 2112
    Const ALARM_RING_INPUT_ADDRESS_START As Integer = 2113
    Const ALARM_SMS_RF_ADDRESS_START As Integer = 2114
    Const ALARM_RING_RF_ADDRESS_START As Integer = 2116


    Const KB_GROUP_ADDRESS_START As Integer = 2118
    Const KB_OKO_GROUP_ADDRESS_START As Integer = 2119

    ''' <summary>
    ''' The three key-fob button group tables take 16 bytes each, one per radio sensor given
    ''' radio_max of 16, and run 2120, 2136, 2152, then 2168.
    ''' </summary>
    Const RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START As Integer = 2120
    Const RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START As Integer = 2136
    Const RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START As Integer = 2152

    Const _24H_ADDRESS_START As Integer = 2168
    Const _SMS_ADDRESS_START As Integer = 2169
    Const EXT_TYPE_ADDRESS_START As Integer = 2170
    Const EXPERT_OUT_SYNC_ADDRESS_START As Integer = 2171

    Const KZ_OBRIV_24H_ADDRESS_START As Integer = 2172
    Const _1WIRE_FREEZ_ADDRESS_START As Integer = 2173
    Const RADIO_FREEZ_ADDRESS_START As Integer = 2174
    Const EXT_TEXT_ADDRESS_START As Integer = 2176
    Const COUNTERS_TIMEOUT_LEN_ADDRESS_START As Integer = 3253
    Const IBUTTON_MULTIMODE_ADDRESS_START As Integer = 3254

    Const EXT0_OUT_ACTIVE_ADDRESS_START As Integer = 3256
    Const EXT0_IN_ACTIVE_ADDRESS_START As Integer = 3257
    Const EXT0_ACC_CAPACITY_ADDRESS_START As Integer = 3258
    Const EXT0_VXOD_PROXODNOY_ADDRESS_START As Integer = 3259
    Const EXT0_ALARM_RING_VXOD_ADDRESS_START As Integer = 3260
    Const EXT0_ALARM_SMS_VXOD_ADDRESS_START As Integer = 3261

    Const EXT0_VXOD_TYPE_ADDRESS_START As Integer = 3262
    Const EXT0_VXOD_NORMA_EVENT_ADDRESS_START As Integer = 3264
    Const EXT0_VXOD_SILENT_ADDRESS_START As Integer = 3265
    Const EXT0_VXOD_INVERT_ADDRESS_START As Integer = 3266
    Const EXT0_VXOD_24H_ADDRESS_START As Integer = 3267
    Const EXT0_VXOD_KZ_OBRIV_ADDRESS_START As Integer = 3268
    Const EXT0_OUTPUT_INVERT_ADDRESS_START As Integer = 3269

    ''' <summary>
    ''' Extension-board fields come in two widths: 4 bytes, one per board since ext_board_max is 4
    ''' (short/break, output invert, 24h, silent, invert, norma event, proxodnoy, ring and SMS), and
    ''' 32 bytes, one per channel for 4 boards × 8 channels (output mode and group, input delay,
    ''' group, filter, timeout and mode).
    ''' </summary>
    Const EXT_VXOD_KZ_OBRIV_ADDRESS_START As Integer = 3270
    Const EXT_OUTPUT_INVERT_ADDRESS_START As Integer = 3274

    ''' <summary>
    ''' The output pulse table spans 3278 to 3342, which is 64 bytes, twice 4 × 8, and EXT_VXOD_TYPE
    ''' spans 3550 to 3558, which is 8 bytes, two per board.
    ''' </summary>
    Const EXT_OUTPUT_PULSE_ADDRESS_START As Integer = 3278
    Const EXT_OUTPUT_MODE_ADDRESS_START As Integer = 3342

    Const EXT_OUTPUT_GROUP_ADDRESS_START As Integer = 3374
    Const EXT_VXOD_DELAY_ADDRESS_START As Integer = 3406
    Const EXT_VXOD_GROUP_ADDRESS_START As Integer = 3438
    Const EXT_VXOD_24H_ADDRESS_START As Integer = 3470
    Const EXT_VXOD_FILTR_LEN_ADDRESS_START As Integer = 3474
    Const EXT_VXOD_SILENT_ADDRESS_START As Integer = 3506

    Const EXT_VXOD_INVERT_ADDRESS_START As Integer = 3510
    Const EXT_VXOD_NORMA_EVENT_ADDRESS_START As Integer = 3514
    Const EXT_VXOD_TIMEOUT_LEN_ADDRESS_START As Integer = 3518
    Const EXT_VXOD_TYPE_ADDRESS_START As Integer = 3550
    Const EXT_VXOD_MODE_ADDRESS_START As Integer = 3558
    Const EXT_VXOD_PROXODNOY_ADDRESS_START As Integer = 3590
    Const EXT_ALARM_RING_VXOD_ADDRESS_START As Integer = 3594
    Const EXT_ALARM_SMS_VXOD_ADDRESS_START As Integer = 3598

    Const SMS_FIRST_ADDRESS_START As Integer = 3602
    Const VXOD_PROXODNOY_ADDRESS_START As Integer = 3603
    Const RADIO_PROXODNOY_ADDRESS_START As Integer = 3604
    Const DO_NOTHING_BY_CALL_ADDRESS_START As Integer = 3606

    Const RADIO_SENSOR_OUT_ADDRESS_START As Integer = 3607
    Const DS1820_SENSOR_OUT_ADDRESS_START As Integer = 3623

    ''' <summary>
    ''' The GPRS user name and password each own 32 bytes, running 3631 to 3663 to 3695.
    ''' </summary>
    Const GPRS_USERNAME_ADDRESS_START As Integer = 3631
    Const GPRS_PASSWORD_ADDRESS_START As Integer = 3663
    ''' <summary>
    ''' The eight 4-byte PIN slots step by 4, so owner n starts at 3695 + (n − 1) × 4, owner 8 is at
    ''' 3723, and the run ends at 3727, SOCKET_CODE.
    ''' </summary>
    Const ARMDISARM_OWNER1_PIN_ADDRESS_START As Integer = 3695
    Const ARMDISARM_OWNER2_PIN_ADDRESS_START As Integer = 3699
    Const ARMDISARM_OWNER3_PIN_ADDRESS_START As Integer = 3703
    Const ARMDISARM_OWNER4_PIN_ADDRESS_START As Integer = 3707
    Const ARMDISARM_OWNER5_PIN_ADDRESS_START As Integer = 3711
    Const ARMDISARM_OWNER6_PIN_ADDRESS_START As Integer = 3715
    Const ARMDISARM_OWNER7_PIN_ADDRESS_START As Integer = 3719
    Const ARMDISARM_OWNER8_PIN_ADDRESS_START As Integer = 3723
    Const SOCKET_CODE_ADDRESS_START As Integer = 3727
    Const VXOD_MODE_ADDRESS_START As Integer = 3728
    Const VXOD_TYPE_ADDRESS_START As Integer = 3736
    Const OXR_INPUT_TYPE_ADDRESS_START As Integer = 3744
    Const _RING_ADDRESS_START As Integer = 3745
    Const PLAY_END_ADDRESS_START As Integer = 3746
    Const RECORD_END_ADDRESS_START As Integer = 3760
    Const DEVICE_ID_ADDRESS_START As Integer = 3778
    Const SERVER_2_ADDRESS_START As Integer = 3782
    Const PORT_2_ADDRESS_START As Integer = 3814
    Const ARM_DISARM_PIN_ADDRESS_START As Integer = 3830
    Const GPRS_PROTOCOL_ADDRESS_START As Integer = 3834
    Const FORCE_PIN_ADDRESS_START As Integer = 3835
    Const FRAUD_SMS_ADDRESS_START As Integer = 3839
    Const RF_TERMO_HYST_ADDRESS_START As Integer = 3840
    Const DS1820_HYST_ADDRESS_START As Integer = 3856
    Const INPUT_OBRIV_ADDRESS_START As Integer = 3864
    Const INPUT_KZ_ADDRESS_START As Integer = 3865
    Const NO_TIMEOUT_ADDRESS_START As Integer = 3866
    Const OUTPUT_BY_CALL_ADDRESS_START As Integer = 3867
    Const OUTPUT_INVERT_ADDRESS_START As Integer = 3868
    Const ARM_CALLBACK_ADDRESS_START As Integer = 3869
    Const EXTERNAL_BBP_ADDRESS_START As Integer = 3870
    ''' <summary>
    ''' opora, max_adc and devision are plain numbers, not offsets, even though they sit among the
    ''' address constants; 4095 is the largest value a 12-bit reading can hold.
    ''' </summary>
    Const opora As Double = 3.28
    Const max_adc As Integer = 4095
    Const devision As Integer = 10
    Const GSM_JAMMING_SMS_ADDRESS_START As Integer = 3872
    Const JAMMING_BEEP_ADDRESS_START As Integer = 3873
    Const OUTPUT_MODE_ADDRESS_START As Integer = 3874

    Const SMS_NOT_OWNER_DENIED_ADDRESS_START As Integer = 3882
    Const DTMF_NOT_OWNER_DENIED_ADDRESS_START As Integer = 3883
    Const SMS_OWNER_DENIED_ADDRESS_START As Integer = 3884
    Const DTMF_OWNER_DENIED_ADDRESS_START As Integer = 3885

    ''' <summary>
    ''' The USSD balance text is capped at 19 characters inside a 20-byte slot that ends at
    ''' BALANCE_LEVEL, 3906.
    ''' </summary>
    Const BALANCE_USSD_ADDRESS_START As Integer = 3886
    Const Balance_len As Integer = 19
    Const BALANCE_LEVEL_ADDRESS_START As Integer = 3906

    Const OUTPUT_GROUP_ADDRESS_START As Integer = 3908
    Const OUTPUT_TIME_OUT_LEN_ADDRESS_START As Integer = 3916

    Const INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START As Integer = 3932
    Const INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START As Integer = 3934
    Const INPUT_FILTR_LEN_ADDRESS_START As Integer = 3936
    Const WIRE_TIME_OUT_LEN_ADDRESS_START As Integer = 3968
    Const RF_TIME_OUT_LEN_ADDRESS_START As Integer = 3984
    ''' <summary>
    ''' APN and server 1 each have a 32-byte slot with a 31-character cap (4000 to 4032 to 4064),
    ''' and port 1 is capped at 7 characters within a 16-byte slot that ends at 4080.
    ''' </summary>
    Const APN_ADDRESS_START As Integer = 4000
    Const APN_len As Integer = 31
    Const SERVER_1_ADDRESS_START As Integer = 4032
    Const Server_len As Integer = 31
    Const PORT_1_ADDRESS_START As Integer = 4064
    Const Port_len As Integer = 7
    Const GPRS_PERIOD_ADDRESS_START As Integer = 4080
    Const SIRENA_TIME_OUT_LEN_ADDRESS_START As Integer = 4082
    Const TAMPER_TIME_OUT_LEN_ADDRESS_START As Integer = 4084
    Const TERMO_24H_ADDRESS_START As Integer = 4085
    Const INPUT_TAMPER_FILTR_LEN_ADDRESS_START As Integer = 4086
    Const TERMO_SILENT_ADDRESS_START As Integer = 4088
    Const INPUT_INVERT_ADDRESS_START As Integer = 4089
    Const INPUT_NORMA_EVENT_ADDRESS_START As Integer = 4090
    ''' <summary>
    ''' At 4092 this is the highest offset in the table, leaving 4 bytes before the 4096 boundary of
    ''' two pages.
    ''' </summary>
    Const FLASH_VALIDITY_ADDRESS_START As Integer = 4092

    ''' <summary>
    ''' From here the constants use a separate numbering that starts again at 1; each owner phone
    ''' takes 8 consecutive indices, so owner n, part k is 1 + (n − 1) × 8 + (k − 1), which gives 1
    ''' + 56 = 57 for owner 8, part 1.
    ''' </summary>
    Const OWNER1_PHONE_W1 As Integer = 1
    Const OWNER1_PHONE_W2 As Integer = 2
    Const OWNER1_PHONE_W3 As Integer = 3
    Const OWNER1_PHONE_W4 As Integer = 4
    Const OWNER1_PHONE_W5 As Integer = 5
    Const OWNER1_PHONE_W6 As Integer = 6
    Const OWNER1_PHONE_W7 As Integer = 7
    Const OWNER1_PHONE_W8 As Integer = 8
    Const OWNER8_PHONE_W1 As Integer = 57
    Const OWNER8_PHONE_W2 As Integer = 58
    Const OWNER8_PHONE_W3 As Integer = 59
    Const OWNER8_PHONE_W4 As Integer = 60
    Const OWNER8_PHONE_W5 As Integer = 61
    Const OWNER8_PHONE_W6 As Integer = 62
    Const OWNER8_PHONE_W8 As Integer = 64
    Const PIN_CODE_W1 As Integer = 65
    Const PIN_CODE_W2 As Integer = 66
    Const MODE_FLAGS_W As Integer = 67
    Const OUTPUT_STATE_W As Integer = 68
    ''' <summary>
    ''' Min/max entries use one index per sensor: 69 to 84 for the 16 radio sensors and 92 to 99 for
    ''' the 8 thermometers.
    ''' </summary>
    Const RADIO_1_MIN_MAX_W As Integer = 69
    Const RADIO_16_MIN_MAX_W As Integer = 84
    Const OWNER_1_2_GROUP_W As Integer = 85
    Const OWNER_3_4_GROUP_W As Integer = 86
    Const OWNER_5_6_GROUP_W As Integer = 87
    Const OWNER_7_8_GROUP_W As Integer = 88
    Const RADIO_LOOP As Integer = 89
    Const DS1820_LOOP As Integer = 90
    Const IBUTTON_LOOP As Integer = 91
    Const DS1820_1_MIN_MAX_W As Integer = 92
    Const DS1820_8_MIN_MAX_W As Integer = 99
    ''' <summary>
    ''' Each thermometer takes 4 indices from START_T_ADDR, so sensor n starts at 100 + (n − 1) × 4,
    ''' giving 128 for sensor 8, whose last index 131 sits just before START_COUNTER_ADDR at 132.
    ''' </summary>
    Const START_T_ADDR As Integer = 100
    Const DS1820_1_W1 As Integer = 100
    Const DS1820_1_W2 As Integer = 101
    Const DS1820_1_W3 As Integer = 102
    Const DS1820_1_W4 As Integer = 103
    Const DS1820_8_W1 As Integer = 128
    Const DS1820_8_W2 As Integer = 129
    Const DS1820_8_W3 As Integer = 130
    Const DS1820_8_W4 As Integer = 131
    Const START_COUNTER_ADDR As Integer = 132
    Const COUNTER_PORT_W1 As Integer = 132
    Const COUNTER_PORT_W2 As Integer = 133
    Const COUNTER_PORT_W3 As Integer = 134
    Const COUNTER_UART_W As Integer = 135
    Const COUNTER_TYPE_W As Integer = 136
    ''' <summary>
    ''' Group, heating and parameter entries cover two items per index, as the paired names show, so
    ''' 12 iButtons need 6 indices (168 to 173) and 16 radio sensors need 8 (182 to 189).
    ''' </summary>
    Const IBUTTON_1_2_GROUP_W As Integer = 168
    Const IBUTTON_3_4_GROUP_W As Integer = 169
    Const IBUTTON_5_6_GROUP_W As Integer = 170
    Const IBUTTON_7_8_GROUP_W As Integer = 171
    Const IBUTTON_9_10_GROUP_W As Integer = 172
    Const IBUTTON_11_12_GROUP_W As Integer = 173
    Const DS1820_1_2_GROUP_W As Integer = 174
    Const DS1820_3_4_GROUP_W As Integer = 175
    Const DS1820_5_6_GROUP_W As Integer = 176
    Const DS1820_7_8_GROUP_W As Integer = 177
    Const TAMPER_220_GROUP_W As Integer = 178
    Const SMS_ARM_DISARM_W As Integer = 179
    Const SMS_RING_W As Integer = 180
    Const ANSWER_ARM_PARAMETER_W As Integer = 181
    Const RADIO_1_2_GROUP_W As Integer = 182
    Const RADIO_3_4_GROUP_W As Integer = 183
    Const RADIO_5_6_GROUP_W As Integer = 184
    Const RADIO_7_8_GROUP_W As Integer = 185
    Const RADIO_9_10_GROUP_W As Integer = 186
    Const RADIO_11_12_GROUP_W As Integer = 187
    Const RADIO_13_14_GROUP_W As Integer = 188
    Const RADIO_15_16_GROUP_W As Integer = 189
    Const GPRS_PERIOD_W As Integer = 190
    ''' <summary>
    ''' Radio sensors take 2 indices each from START_RADIO_ADDR, giving 192 + 15 × 2 = 222 for
    ''' sensor 16, which ends at 223 just before 224.
    ''' </summary>
    Const START_RADIO_ADDR As Integer = 192
    Const RADIO_1_W1 As Integer = 192
    Const RADIO_1_W2 As Integer = 193
    Const RADIO_16_W1 As Integer = 222
    Const RADIO_16_W2 As Integer = 223
    Const DS1820_1_2_T_NAGREV_W As Integer = 224
    Const DS1820_3_4_T_NAGREV_W As Integer = 225
    Const DS1820_5_6_T_NAGREV_W As Integer = 226
    Const DS1820_7_8_T_NAGREV_W As Integer = 227
    Const RADIO_1_2_T_NAGREV_W As Integer = 228
    Const RADIO_3_4_T_NAGREV_W As Integer = 229
    Const RADIO_5_6_T_NAGREV_W As Integer = 230
    Const RADIO_7_8_T_NAGREV_W As Integer = 231
    Const RADIO_9_10_T_NAGREV_W As Integer = 232
    Const RADIO_11_12_T_NAGREV_W As Integer = 233
    Const RADIO_13_14_T_NAGREV_W As Integer = 234
    Const RADIO_15_16_T_NAGREV_W As Integer = 235
    Const IN_1_2_PARAMETER_W As Integer = 240
    Const IN_3_4_PARAMETER_W As Integer = 241
    Const IN_5_6_PARAMETER_W As Integer = 242
    Const IN_7_8_PARAMETER_W As Integer = 243
    Const RADIO_1_2_PARAMETER_W As Integer = 244
    Const RADIO_3_4_PARAMETER_W As Integer = 245
    Const RADIO_5_6_PARAMETER_W As Integer = 246
    Const RADIO_7_8_PARAMETER_W As Integer = 247
    Const RADIO_9_10_PARAMETER_W As Integer = 248
    Const RADIO_11_12_PARAMETER_W As Integer = 249
    Const RADIO_13_14_PARAMETER_W As Integer = 250
    Const RADIO_15_16_PARAMETER_W As Integer = 251
    Const IN_1_2_GROUP_W As Integer = 252
    Const IN_3_4_GROUP_W As Integer = 253
    Const IN_5_6_GROUP_W As Integer = 254

    ''' <summary>
    ''' Changing an item limit such as owner_max or radio_max also moves where the packed tables
    ''' above end, as the worked sums show, so the offsets that follow would have to move with it.
    ''' </summary>
    Const max_len_IButton_code As Integer = 6
    Const max_len_termo_code As Integer = 8
    Const max_len_radio_code As Integer = 4
    Const max_len_phone As Integer = 16
    Const owner_max As Integer = 8
    Const input_max As Integer = 8
    Const ext0_input_max As Integer = 8
    Const ext_input_max As Integer = 8
    Const radio_max As Integer = 16
    Const termo_max As Integer = 8
    Const IButton_max As Integer = 12
    Const vyxod_max As Integer = 8
    Const ext0_vyxod_max As Integer = 8
    Const ext_vyxod_max As Integer = 8
    Const ext_board_max As Integer = 4
    Const expert_max As Integer = 32
    Const timetable_max As Integer = 8
    Const timetable_simple As Integer = 6
    Const adc_max As Integer = 3
    ''' <summary>
    ''' Config_len has no As clause, so its type is inferred from the literal as Integer.
    ''' </summary>
    Const Config_len = 8193

    '==============================================================================================
    Const DebugMode As Integer = 0
    ''' <summary>
    ''' Each mode number from 0 to 7 has a command letter with a matching name, for example
    ''' UploadConfigMode 2 with "U" and IMEIMode 7 with "I"; some letters are upper case and others
    ''' lower case, and string comparison is case-sensitive by default.
    ''' </summary>
    Const SWConfigMode As Integer = 1
    Const UploadConfigMode As Integer = 2
    Const DownloadConfigMode As Integer = 3
    Const StateMode As Integer = 4
    Const UsbIdleMode As Integer = 5
    Const HandshakeMode As Integer = 6
    Const IMEIMode As Integer = 7

    Const Debug_Command As String = "d"
    Const SW_Command As String = "h"
    Const UsbIdle_Command As String = "e"
    Const State_Command As String = "s"
    Const UploadConfig_Command As String = "U"
    Const DownloadConfig_Command As String = "C"
    Const Handshake_Command As String = "R"
    Const IMEI_Command As String = "I"

    '==============================================================================================
#Region "COM_Status_state_structure"
    Private Const MY_REGISTRY_SUBKEY As String = "Configurator_OKO"

#End Region

#End Region

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods attach to their events with Handles clauses,
    ''' and assigning a new control to such a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox_port As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label_parity As System.Windows.Forms.Label
    Friend WithEvents Label_uart_baud As System.Windows.Forms.Label
    Friend WithEvents Button_refresh_ports As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_server_oko As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox_device_type As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_send_period As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_gprs_on As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
