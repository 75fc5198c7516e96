Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_input_6_state As System.Windows.Forms.Label
    Friend WithEvents Label_input_5_state As System.Windows.Forms.Label
    Friend WithEvents Label_input_4_state As System.Windows.Forms.Label
    Friend WithEvents Label_input_3_state As System.Windows.Forms.Label
    Friend WithEvents CheckBox_owner_arm_callback As System.Windows.Forms.CheckBox
    Friend WithEvents Label_check_group As System.Windows.Forms.Label
    Friend WithEvents CheckBox_invert_output As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_obriv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_KZ As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_owner_ring_mode As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_owner_timeout As System.Windows.Forms.CheckBox
    Friend WithEvents Label_wired_vxod As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_hyst As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_hyst As System.Windows.Forms.Label
    Friend WithEvents TextBox_termo_hyst As System.Windows.Forms.TextBox
    Friend WithEvents Label_termo_hyst As System.Windows.Forms.Label
    Friend WithEvents CheckBox_input_group8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_input_group1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_input_group As System.Windows.Forms.Label
    Friend WithEvents CheckBox_KB_group8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KB_group1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_KB_group As System.Windows.Forms.Label
    Friend WithEvents Label_radio_type As System.Windows.Forms.Label
    Friend WithEvents CheckBox_owner_sms_fraud As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_force_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_force_code As System.Windows.Forms.Label
    Friend WithEvents CheckBox_block_arm As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_arm_wireless_control As System.Windows.Forms.CheckBox
    Friend WithEvents Label_protocol As System.Windows.Forms.Label
    Friend WithEvents ComboBox_protocol As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_brelok_home_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_brelok_home As System.Windows.Forms.Label
    Friend WithEvents CheckBox_brelok_disarm_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr7 As System.Windows.Forms.CheckBox

End Class
