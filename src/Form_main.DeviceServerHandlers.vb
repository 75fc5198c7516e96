' Handlers on the main form react to the user choosing a device model and typing a server address
' and port. Choosing a model stores its index in the registry, then resets and reloads the
' configuration through set_default and refresh_config. It then reshapes the form in two stages:
' first it restores a baseline where most panels and state labels are visible and tree nodes are
' black, then it hides, greys or relabels parts of that baseline and refills the output-selection
' lists for the chosen index. The two text handlers filter their text boxes on every change. Each
' rewrite of Text raises TextChanged again, so a handler can run nested inside itself until the
' text stops changing.
Imports System.IO.Ports
Imports System.Net.Sockets
Partial Public Class Form_main
    Inherits Form

    ''' <summary>
    ''' Model indexes are handled case by case. Indexes 0 and 3 get eight inputs and outputs. Index
    ''' 2 gets three outputs and no extension board, index 4 hides almost all input and output
    ''' state, and 3 and 5 show the Wi-Fi panel. Any other index takes the four-output path. The
    ''' blocks run in a fixed order and later blocks override earlier ones, so the index 4 block at
    ''' the end wins over everything above it.
    ''' </summary>
    Private Sub ComboBox_device_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_device_type.SelectedIndexChanged
        Try
            ' The selected index is persisted under HKEY_CURRENT_USER together with a "creation"
            ' flag set to True, so the choice is written before any of the UI work below can
            ' throw.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_OKO", "device_type", ComboBox_device_type.SelectedIndex)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Configurator_OKO", "creation", True)
            ' Defaults and the refreshed configuration are applied before the lists below are
            ' cleared. Clearing a ComboBox's Items also clears its selection, so any selection
            ' made in those lists before this point is not kept.
            Call set_default()
            Call refresh_config()

            ' This is the baseline reset. Every model starts from black top-level nodes, visible
            ' panels and state labels, and input node texts "1" to "8" plus the tamper node.
            ' Without it, switching from a restricted model such as 4 back to a fuller one would
            ' leave controls hidden or labels blank.
            TreeView_Config.Nodes(3).ForeColor = Color.Black
            TreeView_Config.Nodes(4).ForeColor = Color.Black
            TreeView_Config.Nodes(5).ForeColor = Color.Black
            TreeView_Config.Nodes(8).ForeColor = Color.Black
            TreeView_Config.Nodes(devision).ForeColor = Color.Black
            ' Wi-Fi starts hidden for every model and is only shown again by the check near the
            ' end of the handler.
            GroupBox_wifi.Visible = False
            CheckBox_expert_sync_out.Visible = True
            GroupBox_1w1.Visible = True
            GroupBox_kbm.Visible = True
            GroupBox_sirena.Visible = True
            CheckBox_arm_wire_control.Visible = True
            GroupBox_acc.Visible = True
            GroupBox_clock.Visible = True
            ' The input child nodes under node 1 are relabelled here because later branches blank
            ' them (5 to 8 for smaller models, all nine for model 4). Those branches never restore
            ' the labels themselves.
            TreeView_Config.Nodes(1).Nodes(0).Text = "1"
            TreeView_Config.Nodes(1).Nodes(1).Text = "2"
            TreeView_Config.Nodes(1).Nodes(2).Text = "3"
            TreeView_Config.Nodes(1).Nodes(3).Text = "4"
            TreeView_Config.Nodes(1).Nodes(4).Text = "5"
            TreeView_Config.Nodes(1).Nodes(5).Text = "6"
            TreeView_Config.Nodes(1).Nodes(6).Text = "7"
            TreeView_Config.Nodes(1).Nodes(7).Text = "8"
            TreeView_Config.Nodes(1).Nodes(8).Text = "Тампер"
            Label_input_1_state.Visible = True
            Label_input_2_state.Visible = True
            Label_input_3_state.Visible = True
            Label_input_4_state.Visible = True
            Label_input_5_state.Visible = True
            Label_input_6_state.Visible = True
            Label_input_7_state.Visible = True
            Label_input_8_state.Visible = True
            Label_output_1_state.Visible = True
            Label_output_2_state.Visible = True
            Label_output_3_state.Visible = True
            Label_output_4_state.Visible = True
            Label_output_5_state.Visible = True
            Label_output_6_state.Visible = True
            Label_output_7_state.Visible = True
            Label_output_8_state.Visible = True
            Label_termo_1_state.Visible = True
            Label_termo_2_state.Visible = True
            Label_termo_3_state.Visible = True
            Label_termo_4_state.Visible = True
            Label_termo_5_state.Visible = True
            Label_termo_6_state.Visible = True
            Label_termo_7_state.Visible = True
            Label_termo_8_state.Visible = True
            Label_tamper_state.Visible = True
            Label_adc1.Visible = True
            Label_adc2.Visible = True
            Label_adc3.Visible = True
            Label_ext_board_state.Visible = True
            DataGridView_ext_board.Visible = True
            ' Model 0 is the only index that hides the clock group. All other models keep the
            ' baseline visibility set above.
            If ComboBox_device_type.SelectedIndex = 0 Then GroupBox_clock.Visible = False
            ' In the model 2 branch, each list keeps the same length as in the other branches,
            ' padded with "резерв" entries. The DS1820 list always has 17 items: 0 is auto, 1 to 8
            ' are main-board outputs and 9 to 16 are extension outputs. Here items 4 to 16 are all
            ' placeholders. This keeps a stored index pointing at the same slot whichever model is
            ' chosen.
            If ComboBox_device_type.SelectedIndex = 2 Then
                TreeView_Config.Nodes(8).ForeColor = Color.Gray
                Label_ext_board_state.Visible = False
                DataGridView_ext_board.Visible = False
                ' The 1-Wire arm-delay label and tooltip text depend on the model. Model 2
                ' describes a delay for iButton keys only, while the other branch describes a
                ' delay triggered by an input. The same string is set on both the label and the
                ' combo box.
                Label_1W_arm_delay.Visible = True
                Label_1W_arm_delay.Text = "Задержка постановки на охрану ключами:"
                ComboBox_1W_arm_delay.Visible = True
                Dim s As String = "Установить задержку постановки на охрану ключами IButton - порт 1Wire"
                ToolTip1.SetToolTip(Label_1W_arm_delay, s)
                ToolTip1.SetToolTip(ComboBox_1W_arm_delay, s)
                ' Model 2 hides the input-type selector, the input group checkboxes, the RS-485
                ' arm delay and the keyboard group checkboxes. The baseline above never touches
                ' these controls, so the other branch must make them visible again explicitly.
                ComboBox_oxr_vxod_type.Visible = False
                Label_input_group.Visible = False
                CheckBox_input_group1.Visible = False
                CheckBox_input_group2.Visible = False
                CheckBox_input_group3.Visible = False
                CheckBox_input_group4.Visible = False
                CheckBox_input_group5.Visible = False
                CheckBox_input_group6.Visible = False
                CheckBox_input_group7.Visible = False
                CheckBox_input_group8.Visible = False
                Label_485_arm_delay.Visible = False
                ComboBox_485_arm_delay.Visible = False
                Label_KB_group.Visible = False
                CheckBox_KB_group1.Visible = False
                CheckBox_KB_group2.Visible = False
                CheckBox_KB_group3.Visible = False
                CheckBox_KB_group4.Visible = False
                CheckBox_KB_group5.Visible = False
                CheckBox_KB_group6.Visible = False
                CheckBox_KB_group7.Visible = False
                CheckBox_KB_group8.Visible = False


                ' The DS1820 output list holds 17 entries: "авто", three real outputs and 13
                ' placeholders.
                ComboBox_ds1820_out.Items.Clear()
                ComboBox_ds1820_out.Items.Add("авто")
                ComboBox_ds1820_out.Items.Add("выход-1")
                ComboBox_ds1820_out.Items.Add("выход-2")
                ComboBox_ds1820_out.Items.Add("выход-3")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")
                ComboBox_ds1820_out.Items.Add("резерв")

                ' The radio, iButton and ADC output lists always hold nine entries: item 0 ("авто"
                ' or "выключено") plus eight output slots. In this branch only slots 1 to 3 are
                ' real outputs.
                ComboBox_radio_out.Items.Clear()
                ComboBox_radio_out.Items.Add("авто")
                ComboBox_radio_out.Items.Add("выход-1")
                ComboBox_radio_out.Items.Add("выход-2")
                ComboBox_radio_out.Items.Add("выход-3")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")
                ComboBox_radio_out.Items.Add("резерв")

                ComboBox_ibutton_out.Items.Clear()
                ComboBox_ibutton_out.Items.Add("выключено")
                ComboBox_ibutton_out.Items.Add("выход-1")
                ComboBox_ibutton_out.Items.Add("выход-2")
                ComboBox_ibutton_out.Items.Add("выход-3")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")
                ComboBox_ibutton_out.Items.Add("резерв")

                ComboBox_adc_output.Items.Clear()
                ComboBox_adc_output.Items.Add("выключено")
                ComboBox_adc_output.Items.Add("выход-1")
                ComboBox_adc_output.Items.Add("выход-2")
                ComboBox_adc_output.Items.Add("выход-3")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")
                ComboBox_adc_output.Items.Add("резерв")

                ' The input-type list always has four entries. Model 2's fourth type is the
                ' two-zone variant with 1 kΩ and 2 kΩ resistors.
                ComboBox_vxod_type.Items.Clear()
                ComboBox_vxod_type.Items.Add("простой (без резистора)")
                ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                ComboBox_vxod_type.Items.Add("двухзонный параметрический ОКО (резисторы 1кОм-2шт, 2кОм)")

            Else
                ' Every model other than 2 lands here. The branch re-shows what the model 2 branch
                ' hides, because the baseline does not cover these controls. It also sets the
                ' extension board grid and node 8 again, although the baseline already did.
                TreeView_Config.Nodes(8).ForeColor = Color.Black
                Label_ext_board_state.Visible = True
                DataGridView_ext_board.Visible = True
                Label_1W_arm_delay.Visible = True
                Label_1W_arm_delay.Text = "Задержка постановки на охрану по входу:"
                ComboBox_1W_arm_delay.Visible = True
                Dim s As String = "Установить задержку постановки на охрану по входу (ключи IButton или релейная клавиатура) - порт 1Wire"
                ToolTip1.SetToolTip(Label_1W_arm_delay, s)
                ToolTip1.SetToolTip(ComboBox_1W_arm_delay, s)
                ComboBox_oxr_vxod_type.Visible = True
                Label_input_group.Visible = True
                CheckBox_input_group1.Visible = True
                CheckBox_input_group2.Visible = True
                CheckBox_input_group3.Visible = True
                CheckBox_input_group4.Visible = True
                CheckBox_input_group5.Visible = True
                CheckBox_input_group6.Visible = True
                CheckBox_input_group7.Visible = True
                CheckBox_input_group8.Visible = True
                Label_485_arm_delay.Visible = True
                ComboBox_485_arm_delay.Visible = True
                Label_KB_group.Visible = True
                CheckBox_KB_group1.Visible = True
                CheckBox_KB_group2.Visible = True
                CheckBox_KB_group3.Visible = True
                CheckBox_KB_group4.Visible = True
                CheckBox_KB_group5.Visible = True
                CheckBox_KB_group6.Visible = True
                CheckBox_KB_group7.Visible = True
                CheckBox_KB_group8.Visible = True
                ' Indexes 0 and 3 get eight real main-board outputs, so DS1820 items 1 to 8 are
                ' outputs and 9 to 16 are extension outputs. Every list keeps the same length as
                ' in the other branches.
                If ComboBox_device_type.SelectedIndex = 0 Or ComboBox_device_type.SelectedIndex = 3 Then
                    ComboBox_ds1820_out.Items.Clear()
                    ComboBox_ds1820_out.Items.Add("авто")
                    ComboBox_ds1820_out.Items.Add("выход-1")
                    ComboBox_ds1820_out.Items.Add("выход-2")
                    ComboBox_ds1820_out.Items.Add("выход-3")
                    ComboBox_ds1820_out.Items.Add("выход-4")
                    ComboBox_ds1820_out.Items.Add("выход-5")
                    ComboBox_ds1820_out.Items.Add("выход-6")
                    ComboBox_ds1820_out.Items.Add("выход-7")
                    ComboBox_ds1820_out.Items.Add("выход-8")
                    ComboBox_ds1820_out.Items.Add("выход-1 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-2 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-3 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-4 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-5 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-6 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-7 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-8 расширения-1")

                    ComboBox_radio_out.Items.Clear()
                    ComboBox_radio_out.Items.Add("авто")
                    ComboBox_radio_out.Items.Add("выход-1")
                    ComboBox_radio_out.Items.Add("выход-2")
                    ComboBox_radio_out.Items.Add("выход-3")
                    ComboBox_radio_out.Items.Add("выход-4")
                    ComboBox_radio_out.Items.Add("выход-5")
                    ComboBox_radio_out.Items.Add("выход-6")
                    ComboBox_radio_out.Items.Add("выход-7")
                    ComboBox_radio_out.Items.Add("выход-8")

                    ComboBox_ibutton_out.Items.Clear()
                    ComboBox_ibutton_out.Items.Add("выключено")
                    ComboBox_ibutton_out.Items.Add("выход-1")
                    ComboBox_ibutton_out.Items.Add("выход-2")
                    ComboBox_ibutton_out.Items.Add("выход-3")
                    ComboBox_ibutton_out.Items.Add("выход-4")
                    ComboBox_ibutton_out.Items.Add("выход-5")
                    ComboBox_ibutton_out.Items.Add("выход-6")
                    ComboBox_ibutton_out.Items.Add("выход-7")
                    ComboBox_ibutton_out.Items.Add("выход-8")

                    ComboBox_adc_output.Items.Clear()
                    ComboBox_adc_output.Items.Add("выключено")
                    ComboBox_adc_output.Items.Add("выход-1")
                    ComboBox_adc_output.Items.Add("выход-2")
                    ComboBox_adc_output.Items.Add("выход-3")
                    ComboBox_adc_output.Items.Add("выход-4")
                    ComboBox_adc_output.Items.Add("выход-5")
                    ComboBox_adc_output.Items.Add("выход-6")
                    ComboBox_adc_output.Items.Add("выход-7")
                    ComboBox_adc_output.Items.Add("выход-8")

                    ComboBox_vxod_type.Items.Clear()
                    ComboBox_vxod_type.Items.Add("простой (без резистора)")
                    ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                    ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                    ' The fourth input type differs between the two models of this branch. Index 0
                    ' offers the 3 kΩ/13 kΩ parametric type, while index 3 keeps only a "резерв"
                    ' placeholder in that slot so the list length stays four.
                    If ComboBox_device_type.SelectedIndex = 0 Then ComboBox_vxod_type.Items.Add("параметрический ОКО (резисторы 3кОм и 13кОм)") Else ComboBox_vxod_type.Items.Add("резерв")

                Else
                    ' Indexes 1, 4, 5 and any index above 5 take this path with four real outputs.
                    ' For example, DS1820 item 5 is a placeholder here, whereas on model 0 it
                    ' means output 5. Item 9 still means extension output 1.
                    ComboBox_ds1820_out.Items.Clear()
                    ComboBox_ds1820_out.Items.Add("авто")
                    ComboBox_ds1820_out.Items.Add("выход-1")
                    ComboBox_ds1820_out.Items.Add("выход-2")
                    ComboBox_ds1820_out.Items.Add("выход-3")
                    ComboBox_ds1820_out.Items.Add("выход-4")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("резерв")
                    ComboBox_ds1820_out.Items.Add("выход-1 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-2 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-3 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-4 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-5 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-6 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-7 расширения-1")
                    ComboBox_ds1820_out.Items.Add("выход-8 расширения-1")

                    ComboBox_radio_out.Items.Clear()
                    ComboBox_radio_out.Items.Add("авто")
                    ComboBox_radio_out.Items.Add("выход-1")
                    ComboBox_radio_out.Items.Add("выход-2")
                    ComboBox_radio_out.Items.Add("выход-3")
                    ComboBox_radio_out.Items.Add("выход-4")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")
                    ComboBox_radio_out.Items.Add("резерв")

                    ComboBox_ibutton_out.Items.Clear()
                    ComboBox_ibutton_out.Items.Add("выключено")
                    ComboBox_ibutton_out.Items.Add("выход-1")
                    ComboBox_ibutton_out.Items.Add("выход-2")
                    ComboBox_ibutton_out.Items.Add("выход-3")
                    ComboBox_ibutton_out.Items.Add("выход-4")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")
                    ComboBox_ibutton_out.Items.Add("резерв")

                    ComboBox_adc_output.Items.Clear()
                    ComboBox_adc_output.Items.Add("выключено")
                    ComboBox_adc_output.Items.Add("выход-1")
                    ComboBox_adc_output.Items.Add("выход-2")
                    ComboBox_adc_output.Items.Add("выход-3")
                    ComboBox_adc_output.Items.Add("выход-4")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")
                    ComboBox_adc_output.Items.Add("резерв")

                    ComboBox_vxod_type.Items.Clear()
                    ComboBox_vxod_type.Items.Add("простой (без резистора)")
                    ComboBox_vxod_type.Items.Add("классический охранный (резистор 3кОм)")
                    ComboBox_vxod_type.Items.Add("параметрический охранный (резисторы 3кОм и 2кОм)")
                    ' Model 5 gets the two-zone input type as its fourth entry; every other index
                    ' in this branch gets the 3 kΩ/13 kΩ type.
                    If ComboBox_device_type.SelectedIndex = 5 Then ComboBox_vxod_type.Items.Add("двухзонный параметрический ОКО (резисторы 1кОм-2шт, 2кОм)") Else ComboBox_vxod_type.Items.Add("параметрический ОКО (резисторы 3кОм и 13кОм)")

                End If

            End If

            ' Tree labels and state labels are set to the model's input and output count. Node 1
            ' children 4 to 7 are inputs 5 to 8, and node 5 children 3 to 7 are outputs 4 to 8. An
            ' empty Text leaves a node blank rather than removing it, so indexes into these
            ' collections stay the same for every model.
            If ComboBox_device_type.SelectedIndex = 0 Or ComboBox_device_type.SelectedIndex = 3 Then

                TreeView_Config.Nodes(1).Nodes(4).Text = "5"
                TreeView_Config.Nodes(1).Nodes(5).Text = "6"
                TreeView_Config.Nodes(1).Nodes(6).Text = "7"
                TreeView_Config.Nodes(1).Nodes(7).Text = "8"

                TreeView_Config.Nodes(5).Nodes(3).Text = "4"
                TreeView_Config.Nodes(5).Nodes(4).Text = "5"
                TreeView_Config.Nodes(5).Nodes(5).Text = "6"
                TreeView_Config.Nodes(5).Nodes(6).Text = "7"
                TreeView_Config.Nodes(5).Nodes(7).Text = "8"
                Label_input_5_state.Visible = True
                Label_input_6_state.Visible = True
                Label_input_7_state.Visible = True
                Label_input_8_state.Visible = True
                Label_output_4_state.Visible = True
                Label_output_5_state.Visible = True
                Label_output_6_state.Visible = True
                Label_output_7_state.Visible = True
                Label_output_8_state.Visible = True
            Else
                ' Smaller models blank inputs 5 to 8 and outputs 5 to 8. Output 4 (node 5 child 3)
                ' is kept, except for model 2, which has only three outputs.
                TreeView_Config.Nodes(1).Nodes(4).Text = ""
                TreeView_Config.Nodes(1).Nodes(5).Text = ""
                TreeView_Config.Nodes(1).Nodes(6).Text = ""
                TreeView_Config.Nodes(1).Nodes(7).Text = ""

                TreeView_Config.Nodes(5).Nodes(3).Text = "4"
                If ComboBox_device_type.SelectedIndex = 2 Then TreeView_Config.Nodes(5).Nodes(3).Text = ""
                TreeView_Config.Nodes(5).Nodes(4).Text = ""
                TreeView_Config.Nodes(5).Nodes(5).Text = ""
                TreeView_Config.Nodes(5).Nodes(6).Text = ""
                TreeView_Config.Nodes(5).Nodes(7).Text = ""
                Label_input_5_state.Visible = False
                Label_input_6_state.Visible = False
                Label_input_7_state.Visible = False
                Label_input_8_state.Visible = False
                Label_output_4_state.Visible = True
                ' Label_output_4_state is first set visible and then hidden only for model 2. This
                ' mirrors the tree label handling just above.
                If ComboBox_device_type.SelectedIndex = 2 Then Label_output_4_state.Visible = False
                Label_output_5_state.Visible = False
                Label_output_6_state.Visible = False
                Label_output_7_state.Visible = False
                Label_output_8_state.Visible = False
            End If

            ' Only model 3 shows the battery capacity setting and turns the devision child of node
            ' 1 and child 8 of node 5 black. Every other index greys them.
            If ComboBox_device_type.SelectedIndex = 3 Then

                TreeView_Config.Nodes(1).Nodes(devision).ForeColor = Color.Black
                TreeView_Config.Nodes(5).Nodes(8).ForeColor = Color.Black
                Label_acc_capacity.Visible = True
                ComboBox_acc_capacity.Visible = True
            Else
                TreeView_Config.Nodes(1).Nodes(devision).ForeColor = Color.Gray
                TreeView_Config.Nodes(5).Nodes(8).ForeColor = Color.Gray
                Label_acc_capacity.Visible = False
                ComboBox_acc_capacity.Visible = False
            End If

            ' Model 4 runs after all earlier blocks, so its greying and hiding overrides them.
            ' This includes the baseline, the wifi-independent panels and the radio list built in
            ' the four-output branch, which is replaced by the single "авто" entry.
            If ComboBox_device_type.SelectedIndex = 4 Then
                TreeView_Config.Nodes(3).ForeColor = Color.Gray
                TreeView_Config.Nodes(4).ForeColor = Color.Gray
                TreeView_Config.Nodes(5).ForeColor = Color.Gray
                TreeView_Config.Nodes(8).ForeColor = Color.Gray
                TreeView_Config.Nodes(devision).ForeColor = Color.Gray
                CheckBox_expert_sync_out.Visible = False
                GroupBox_1w1.Visible = False
                GroupBox_kbm.Visible = False
                GroupBox_sirena.Visible = False
                CheckBox_arm_wire_control.Visible = False
                GroupBox_acc.Visible = False
                ' With only one entry left, the radio output list can only select index 0 for
                ' model 4.
                ComboBox_radio_out.Items.Clear()
                ComboBox_radio_out.Items.Add("авто")
                ' All nine input node labels, including the tamper node, are blanked for model 4,
                ' and every input, output, temperature, tamper, ADC and extension state display is
                ' hidden.
                TreeView_Config.Nodes(1).Nodes(0).Text = ""
                TreeView_Config.Nodes(1).Nodes(1).Text = ""
                TreeView_Config.Nodes(1).Nodes(2).Text = ""
                TreeView_Config.Nodes(1).Nodes(3).Text = ""
                TreeView_Config.Nodes(1).Nodes(4).Text = ""
                TreeView_Config.Nodes(1).Nodes(5).Text = ""
                TreeView_Config.Nodes(1).Nodes(6).Text = ""
                TreeView_Config.Nodes(1).Nodes(7).Text = ""
                TreeView_Config.Nodes(1).Nodes(8).Text = ""
                Label_input_1_state.Visible = False
                Label_input_2_state.Visible = False
                Label_input_3_state.Visible = False
                Label_input_4_state.Visible = False
                Label_input_5_state.Visible = False
                Label_input_6_state.Visible = False
                Label_input_7_state.Visible = False
                Label_input_8_state.Visible = False
                Label_output_1_state.Visible = False
                Label_output_2_state.Visible = False
                Label_output_3_state.Visible = False
                Label_output_4_state.Visible = False
                Label_output_5_state.Visible = False
                Label_output_6_state.Visible = False
                Label_output_7_state.Visible = False
                Label_output_8_state.Visible = False
                Label_termo_1_state.Visible = False
                Label_termo_2_state.Visible = False
                Label_termo_3_state.Visible = False
                Label_termo_4_state.Visible = False
                Label_termo_5_state.Visible = False
                Label_termo_6_state.Visible = False
                Label_termo_7_state.Visible = False
                Label_termo_8_state.Visible = False
                Label_tamper_state.Visible = False
                Label_adc1.Visible = False
                Label_adc2.Visible = False
                Label_adc3.Visible = False
                Label_ext_board_state.Visible = False
                DataGridView_ext_board.Visible = False
            End If

            ' The Wi-Fi group is enabled and shown only for models 3 and 5. For all other indexes
            ' it stays hidden from the baseline step.
            If ComboBox_device_type.SelectedIndex = 3 Or ComboBox_device_type.SelectedIndex = 5 Then
                GroupBox_wifi.Enabled = True
                GroupBox_wifi.Visible = True
            End If
            ' After reshaping, the form returns to the start tab with the tree collapsed, so no
            ' page for a now-hidden or greyed section stays open.
            TabControl_config.SelectedTab = TabPage_start
            TreeView_Config.CollapseAll()
        Catch ex As Exception
            ' Any exception, such as a tree node index that does not exist, is shown in a message
            ' box. Changes already made before the failing line stay in place, and the registry
            ' write at the top has already happened.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler filters the server text box. It truncates at the first character whose code
    ''' falls outside the accepted ranges, then caps the text at 31 characters.
    ''' </summary>
    Private Sub TextBox_Server_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Server1.TextChanged
        Try
            Dim ch As Integer
            Dim tmp As String
            tmp = TextBox_Server1.Text
            If tmp <> "" Then
                Dim tmpLen As Integer
                tmpLen = Len(tmp)
                ' The loop walks the snapshot in tmp, not the live text. Suppose the third
                ' character is rejected: Text becomes its first two characters, and that
                ' assignment re-raises this handler on the shorter text. Later rejections in the
                ' stale snapshot call Mid with a length at least as long as the current text, so
                ' the text is unchanged and the first rejected character decides the cut.
                For ch = 1 To tmpLen
                    If Len(tmp) <> 0 Then
                        Dim as1 As Integer
                        ' Asc returns the character's code in the system ANSI code page. That code
                        ' is compared against three ranges; two of their bounds are named
                        ' constants.
                        as1 = Asc((Mid(tmp, ch, 1)))
                        If (as1 >= 32 And as1 <= OWNER8_PHONE_W8) Or (as1 >= PIN_CODE_W1 And as1 <= 96) Or (as1 >= 97 And as1 <= 126) Then
                        Else
                            TextBox_Server1.Text = Mid(TextBox_Server1.Text, 1, ch - 1)
                        End If
                    End If
                Next
                ' The 31-character cap is checked against the live text after any truncation. For
                ' example, 40 valid characters become the first 31, and that assignment re-raises
                ' the handler once more.
                If Len(TextBox_Server1.Text) > 31 Then
                    TextBox_Server1.Text = Mid(TextBox_Server1.Text, 1, 31)
                Else
                End If
            End If
        Catch ex As Exception
            ' Errors while filtering are reported in a message box. The text box keeps whatever
            ' was last written to it.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler filters the port text box. It keeps only the leading run of digits, falls back
    ''' to "80" when the text starts with a non-digit, and then range-checks the digits.
    ''' </summary>
    Private Sub TextBox_Port_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Port1.TextChanged
        Try
            Dim ch As Integer
            Dim tmp As String
            tmp = TextBox_Port1.Text
            If tmp <> "" Then
                Dim tmpLen As Integer
                tmpLen = Len(tmp)
                For ch = 1 To tmpLen
                    ' The chained comparisons accept exactly the characters "0" to "9". Any other
                    ' character, including a space or a sign, ends the digit run at that position.
                    If Mid(tmp, ch, 1) <> "0" And Mid(tmp, ch, 1) <> "1" And Mid(tmp, ch, 1) <> "2" And
                        Mid(tmp, ch, 1) <> "3" And Mid(tmp, ch, 1) <> "4" And Mid(tmp, ch, 1) <> "5" And
                        Mid(tmp, ch, 1) <> "6" And Mid(tmp, ch, 1) <> "7" And Mid(tmp, ch, 1) <> "8" And Mid(tmp, ch, 1) <> "9" Then
                        ' The text is cut just before the first non-digit, so "8a0" becomes "8". A
                        ' non-digit in the first position would leave nothing, so "x12" becomes
                        ' "80" instead.
                        tmp = Mid(tmp, 1, ch - 1)
                        If ch = 1 Then tmp = "80"
                        ' Writing the cut text re-raises this handler. In the nested run the text
                        ' is all digits, so it only goes through the range check. Exit For then
                        ' stops scanning the stale snapshot.
                        TextBox_Port1.Text = tmp
                        Exit For
                    Else
                    End If
                Next
                If tmp = "" Then
                    TextBox_Port1.Text = "80"
                Else
                    ' "70000" becomes "80". Leading zeros survive, so "0080" stays as typed, and 0
                    ' is accepted. A digit string with more than five significant digits, such as
                    ' eleven digits, also becomes "80" without being converted.
                    If tmp.TrimStart("0"c).Length > 5 OrElse CInt(tmp) > 65535 Then
                        ' Replacing an out-of-range value with "80" also re-raises the handler.
                        ' The rerun sees a valid digit string and leaves it unchanged.
                        TextBox_Port1.Text = "80"
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            ' Errors while filtering are reported in a message box, and the port text box keeps
            ' its last written value.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
