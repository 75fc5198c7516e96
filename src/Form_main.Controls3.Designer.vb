Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox_termo_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_termo_code As System.Windows.Forms.Label
    Friend WithEvents TextBox_termo_name As System.Windows.Forms.TextBox
    Friend WithEvents Label_termo_name As System.Windows.Forms.Label
    Friend WithEvents CheckBox_termo_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_termo_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_IButton_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_IButton_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_IButton_gr As System.Windows.Forms.Label
    Friend WithEvents TextBox_IButton_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_IButton_code As System.Windows.Forms.Label
    Friend WithEvents Label_output_function As System.Windows.Forms.Label
    Friend WithEvents ComboBox_out_function As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_APN As System.Windows.Forms.TextBox
    Friend WithEvents Label_APN As System.Windows.Forms.Label
    Friend WithEvents CheckBox_clear_buffer As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_arm_wire_control As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_code As System.Windows.Forms.Label
    Friend WithEvents CheckBox_output_state As System.Windows.Forms.CheckBox
    Friend WithEvents Label_output_state As System.Windows.Forms.Label
    Friend WithEvents CheckBox_armed_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_armed_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_armed_gr As System.Windows.Forms.Label
    Friend WithEvents CheckBox_arm_silent As System.Windows.Forms.CheckBox
    Friend WithEvents Label_1W_arm_delay As System.Windows.Forms.Label
    Friend WithEvents ComboBox_1W_arm_delay As System.Windows.Forms.ComboBox
    Friend WithEvents Label_485_arm_delay As System.Windows.Forms.Label
    Friend WithEvents ComboBox_485_arm_delay As System.Windows.Forms.ComboBox
    Friend WithEvents Label_gprs_period As System.Windows.Forms.Label
    Friend WithEvents TextBox_gprs_period As System.Windows.Forms.TextBox
    Friend WithEvents Label_port1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Port1 As System.Windows.Forms.TextBox

End Class
