' Copies edits made on the main form into per-sensor configuration arrays and keeps the
' configuration tree and the state labels in step with them. Each handler picks its array slot
' from the shared field sensor, minus one. The expert handlers also use block to pick their slot,
' so both fields must name the edited sensor before the controls are filled. The expert checkboxes
' each rewrite one bit of a five-bit code in expert_cfg. The ext0 output controls store function,
' pulse length, invert, group and activate values in ext0_vyxod_cfg, and the input activate boxes
' store into ext0_vxod_cfg. The SSID and password boxes filter their own text, and the SSID
' handler then runs check_ssid to blank or restore tree node numbers for device types 3 and 5.
' Many handlers assign control properties that raise further change events, so one edit can run
' other handlers, or the same one again, before it returns.
Partial Public Class Form_main

    ''' <summary>
    ''' CheckBox_expert_1 drives bit 16, CheckBox_expert_2 bit 8, CheckBox_expert_3 bit 4,
    ''' CheckBox_expert_4 bit 2 and CheckBox_expert_5 bit 1. CheckedChanged also fires when code
    ''' assigns Checked, so filling the boxes for a sensor writes the code back as well.
    ''' </summary>
    Private Sub CheckBox_expert_2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_2.CheckedChanged
        ' The empty Catch swallows any failure, such as a slot index outside expert_cfg, so the
        ' stored code stays as it was while the box keeps its new state.
        Try
            ' Slots run eight per block, sensor then block: sensor 3 of block 2 reads slot 2 + (2
            ' - 1) * 8 = 10, and the same slot is written back at the end.
            Dim byte_ As Integer = expert_cfg(sensor - 1 + (block - 1) * 8).code
            ' Bits are peeled from the top down: dividing by a weight gives 1 when that bit is
            ' set, and the weight is then subtracted before the next, smaller weight is tested.
            ' For a code in 0..255 each temp is 0 or 1.
            Dim temp As Integer = byte_ \ 128
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 64
            Else
                ' CByte accepts only 0..255; a stored code of 384 or more overflows here, and the
                ' handler exits through the empty Catch with nothing written.
                byte_ = CByte(byte_ - 128)
                temp = byte_ \ 64
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 32
            Else
                byte_ = CByte(byte_ - 64)
                temp = byte_ \ 32
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 16
            Else
                byte_ = CByte(byte_ - 32)
                temp = byte_ \ 16
            End If
            ' From bit 16 down the decoded bits are kept; bits 128, 64 and 32 were only stripped,
            ' so they are not carried into the rebuilt value.
            Dim expert5 As Boolean
            If temp = 1 Then
                expert5 = True
            Else
                expert5 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 8
            Else
                byte_ = CByte(byte_ - 16)
                temp = byte_ \ 8
            End If
            Dim expert4 As Boolean
            If temp = 1 Then
                expert4 = True
            Else
                expert4 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 4
            Else
                byte_ = CByte(byte_ - 8)
                temp = byte_ \ 4
            End If
            Dim expert3 As Boolean
            If temp = 1 Then
                expert3 = True
            Else
                expert3 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 2
            Else
                byte_ = CByte(byte_ - 4)
                temp = byte_ \ 2
            End If
            Dim expert2 As Boolean
            If temp = 1 Then
                expert2 = True
            Else
                expert2 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 1
            Else
                byte_ = CByte(byte_ - 2)
                temp = byte_ \ 1
            End If
            ' By now byte_ is 0 or 1, so dividing by 1 yields bit 1 directly.
            Dim expert1 As Boolean
            If temp = 1 Then
                expert1 = True
            Else
                expert1 = False
            End If
            ' The rebuilt code takes bit 8 from this box and the other four low bits from the
            ' stored code. Stored 27 (16+8+2+1) with the box cleared gives 16+2+1 = 19; stored 179
            ' (128+32+16+2+1) with it checked gives 16+8+2+1 = 27, dropping 128 and 32.
            Dim value As Integer = 0
            If expert5 Then
                value += 16
            End If
            If CheckBox_expert_2.Checked Then
                value += 8
            End If
            If expert3 Then
                value += 4
            End If
            If expert2 Then
                value += 2
            End If
            If expert1 Then
                value += 1
            End If
            ' The assignment replaces the whole code, so the high bits left out of value are
            ' cleared in expert_cfg.
            expert_cfg(sensor - 1 + (block - 1) * 8).code = value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox_expert_3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_3.CheckedChanged
        ' Decodes exactly as the bit-8 handler above; only the bit taken from the box differs, and
        ' the same empty Catch swallows failures.
        Try
            ' Same slot formula, eight slots per block, so sensor and block must already name the
            ' edited sensor.
            Dim byte_ As Integer = expert_cfg(sensor - 1 + (block - 1) * 8).code
            Dim temp As Integer = byte_ \ 128
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 64
            Else
                byte_ = CByte(byte_ - 128)
                temp = byte_ \ 64
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 32
            Else
                byte_ = CByte(byte_ - 64)
                temp = byte_ \ 32
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 16
            Else
                byte_ = CByte(byte_ - 32)
                temp = byte_ \ 16
            End If
            Dim expert5 As Boolean
            If temp = 1 Then
                expert5 = True
            Else
                expert5 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 8
            Else
                byte_ = CByte(byte_ - 16)
                temp = byte_ \ 8
            End If
            Dim expert4 As Boolean
            If temp = 1 Then
                expert4 = True
            Else
                expert4 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 4
            Else
                byte_ = CByte(byte_ - 8)
                temp = byte_ \ 4
            End If
            Dim expert3 As Boolean
            If temp = 1 Then
                expert3 = True
            Else
                expert3 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 2
            Else
                byte_ = CByte(byte_ - 4)
                temp = byte_ \ 2
            End If
            Dim expert2 As Boolean
            If temp = 1 Then
                expert2 = True
            Else
                expert2 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 1
            Else
                byte_ = CByte(byte_ - 2)
                temp = byte_ \ 1
            End If
            Dim expert1 As Boolean
            If temp = 1 Then
                expert1 = True
            Else
                expert1 = False
            End If
            ' Bit 4 comes from this box and the rest from the stored code. Stored 27 with the box
            ' checked gives 16+8+4+2+1 = 31.
            Dim value As Integer = 0
            If expert5 Then
                value += 16
            End If
            If expert4 Then
                value += 8
            End If
            If CheckBox_expert_3.Checked Then
                value += 4
            End If
            If expert2 Then
                value += 2
            End If
            If expert1 Then
                value += 1
            End If
            ' Bits 32 and above are cleared by this write, as in the other expert handlers.
            expert_cfg(sensor - 1 + (block - 1) * 8).code = value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox_expert_4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_4.CheckedChanged
        ' Same top-down decoding; here the box supplies bit 2.
        Try
            Dim byte_ As Integer = expert_cfg(sensor - 1 + (block - 1) * 8).code
            Dim temp As Integer = byte_ \ 128
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 64
            Else
                byte_ = CByte(byte_ - 128)
                temp = byte_ \ 64
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 32
            Else
                byte_ = CByte(byte_ - 64)
                temp = byte_ \ 32
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 16
            Else
                byte_ = CByte(byte_ - 32)
                temp = byte_ \ 16
            End If
            Dim expert5 As Boolean
            If temp = 1 Then
                expert5 = True
            Else
                expert5 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 8
            Else
                byte_ = CByte(byte_ - 16)
                temp = byte_ \ 8
            End If
            Dim expert4 As Boolean
            If temp = 1 Then
                expert4 = True
            Else
                expert4 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 4
            Else
                byte_ = CByte(byte_ - 8)
                temp = byte_ \ 4
            End If
            Dim expert3 As Boolean
            If temp = 1 Then
                expert3 = True
            Else
                expert3 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 2
            Else
                byte_ = CByte(byte_ - 4)
                temp = byte_ \ 2
            End If
            Dim expert2 As Boolean
            If temp = 1 Then
                expert2 = True
            Else
                expert2 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 1
            Else
                byte_ = CByte(byte_ - 2)
                temp = byte_ \ 1
            End If
            Dim expert1 As Boolean
            If temp = 1 Then
                expert1 = True
            Else
                expert1 = False
            End If
            ' Stored 27 (16+8+2+1) with this box cleared gives 16+8+1 = 25.
            Dim value As Integer = 0
            If expert5 Then
                value += 16
            End If
            If expert4 Then
                value += 8
            End If
            If expert3 Then
                value += 4
            End If
            If CheckBox_expert_4.Checked Then
                value += 2
            End If
            If expert1 Then
                value += 1
            End If
            expert_cfg(sensor - 1 + (block - 1) * 8).code = value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox_expert_5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_expert_5.CheckedChanged
        ' Same decoding again, with the box supplying bit 1.
        Try
            Dim byte_ As Integer = expert_cfg(sensor - 1 + (block - 1) * 8).code
            Dim temp As Integer = byte_ \ 128
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 64
            Else
                byte_ = CByte(byte_ - 128)
                temp = byte_ \ 64
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 32
            Else
                byte_ = CByte(byte_ - 64)
                temp = byte_ \ 32
            End If
            If temp = 1 Then
            Else
            End If
            If temp = 0 Then
                temp = byte_ \ 16
            Else
                byte_ = CByte(byte_ - 32)
                temp = byte_ \ 16
            End If
            Dim expert5 As Boolean
            If temp = 1 Then
                expert5 = True
            Else
                expert5 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 8
            Else
                byte_ = CByte(byte_ - 16)
                temp = byte_ \ 8
            End If
            Dim expert4 As Boolean
            If temp = 1 Then
                expert4 = True
            Else
                expert4 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 4
            Else
                byte_ = CByte(byte_ - 8)
                temp = byte_ \ 4
            End If
            Dim expert3 As Boolean
            If temp = 1 Then
                expert3 = True
            Else
                expert3 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 2
            Else
                byte_ = CByte(byte_ - 4)
                temp = byte_ \ 2
            End If
            Dim expert2 As Boolean
            If temp = 1 Then
                expert2 = True
            Else
                expert2 = False
            End If
            If temp = 0 Then
                temp = byte_ \ 1
            Else
                byte_ = CByte(byte_ - 2)
                temp = byte_ \ 1
            End If
            Dim expert1 As Boolean
            If temp = 1 Then
                expert1 = True
            Else
                expert1 = False
            End If
            ' Stored 27 with this box cleared gives 16+8+2 = 26; stored 16 with it checked gives
            ' 17.
            Dim value As Integer = 0
            If expert5 Then
                value += 16
            End If
            If expert4 Then
                value += 8
            End If
            If expert3 Then
                value += 4
            End If
            If expert2 Then
                value += 2
            End If
            If CheckBox_expert_5.Checked Then
                value += 1
            End If
            expert_cfg(sensor - 1 + (block - 1) * 8).code = value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Label_termo_8_state_Click(sender As Object, e As EventArgs) Handles Label_termo_8_state.Click

    End Sub

    Private Sub Label_termo_7_state_Click(sender As Object, e As EventArgs) Handles Label_termo_7_state.Click

    End Sub

    Private Sub Label_termo_6_state_Click(sender As Object, e As EventArgs) Handles Label_termo_6_state.Click

    End Sub

    Private Sub Label_termo_5_state_Click(sender As Object, e As EventArgs) Handles Label_termo_5_state.Click

    End Sub

    Private Sub Label_termo_4_state_Click(sender As Object, e As EventArgs) Handles Label_termo_4_state.Click

    End Sub

    Private Sub Label_termo_3_state_Click(sender As Object, e As EventArgs) Handles Label_termo_3_state.Click

    End Sub

    Private Sub Label_termo_2_state_Click(sender As Object, e As EventArgs) Handles Label_termo_2_state.Click

    End Sub

    Private Sub Label_termo_1_state_Click(sender As Object, e As EventArgs) Handles Label_termo_1_state.Click

    End Sub

    ''' <summary>
    ''' Blanks or restores the number texts of certain tree nodes, and shows or hides the matching
    ''' state labels, depending on whether an SSID is entered. A non-empty SSID blanks the nodes
    ''' numbered 7 and 8 under node 1 and 4 and 5 in its devision child, mirrors that under node 5,
    ''' and hides four labels. An empty SSID writes the numbers back. Device type index 3 uses the
    ''' full set, index 5 only node 5's child 3, and any other type is left alone.
    ''' </summary>
    Private Sub check_ssid()
        Try
            ' When called from TextBox_SSID_TextChanged, the text has already been filtered to
            ' codes 32..126 and capped, so any remaining character counts as an SSID.
            If Len(TextBox_SSID.Text) > 0 Then
                If (ComboBox_device_type.SelectedIndex = 3) Then
                    ' Node indexes are zero-based, so child 6 carries the text "7" and child 7 the
                    ' text "8"; the else branch puts those numbers back.
                    TreeView_Config.Nodes.Item(1).Nodes(6).Text = ""
                    TreeView_Config.Nodes(1).Nodes(7).Text = ""
                    ' devision serves only as a child index under node 1 here; if it is out of
                    ' range, the empty Catch swallows the exception and the rest of this branch
                    ' does not run.
                    TreeView_Config.Nodes(1).Nodes(devision).Nodes(3).Text = ""
                    TreeView_Config.Nodes(1).Nodes(devision).Nodes(4).Text = ""
                    Label_input_7_state.Visible = False
                    Label_input_8_state.Visible = False
                    TreeView_Config.Nodes.Item(5).Nodes(3).Text = ""
                    TreeView_Config.Nodes.Item(5).Nodes(4).Text = ""
                    TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(6).Text = ""
                    TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(7).Text = ""
                    Label_output_4_state.Visible = False
                    Label_output_5_state.Visible = False
                End If
                ' The two If blocks are separate, so device type index 5 touches only node 5's
                ' child 3 and Label_output_4_state.
                If (ComboBox_device_type.SelectedIndex = 5) Then
                    TreeView_Config.Nodes(5).Nodes(3).Text = ""
                    Label_output_4_state.Visible = False
                End If
            Else
                ' An empty SSID restores the numbering and shows the labels again, undoing the
                ' blanking above for the same device type.
                If (ComboBox_device_type.SelectedIndex = 3) Then
                    TreeView_Config.Nodes(1).Nodes(6).Text = "7"
                    TreeView_Config.Nodes(1).Nodes(7).Text = "8"
                    TreeView_Config.Nodes(1).Nodes(devision).Nodes(3).Text = "4"
                    TreeView_Config.Nodes(1).Nodes(devision).Nodes(4).Text = "5"
                    Label_input_7_state.Visible = True
                    Label_input_8_state.Visible = True
                    TreeView_Config.Nodes.Item(5).Nodes(3).Text = "4"
                    TreeView_Config.Nodes.Item(5).Nodes(4).Text = "5"
                    TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(6).Text = "7"
                    TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(7).Text = "8"
                    Label_output_4_state.Visible = True
                    Label_output_5_state.Visible = True
                End If
                If (ComboBox_device_type.SelectedIndex = 5) Then
                    TreeView_Config.Nodes(5).Nodes(3).Text = "4"
                    Label_output_4_state.Visible = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the SSID to printable ASCII, codes 32 through 126, and at most 15 characters, then
    ''' refreshes the tree through check_ssid.
    ''' </summary>
    Private Sub TextBox_SSID_TextChanged(sender As Object, e As EventArgs) Handles TextBox_SSID.TextChanged
        Try
            Dim i As Integer
            Dim code As Integer
            ' ssid is a snapshot: assigning TextBox_SSID.Text below raises this handler again for
            ' the shorter text before the loop here moves on, and this loop keeps walking the old
            ' snapshot.
            Dim ssid As String = TextBox_SSID.Text
            Select Case ssid
                ' An empty box skips the filtering but still reaches check_ssid, which then
                ' restores the numbering for device types 3 and 5.
                Case ""
                Case Else
                    For i = 1 To Len(ssid)
                        If Len(ssid) <> 0 Then
                            ' Asc gives the code of one character; the three ranges together
                            ' accept exactly 32 through 126.
                            code = Asc(Mid(ssid, i, 1))
                            If (code >= 32 And code <= 64) Or (code >= 65 And code <= 96) Or (code >= 97 And code <= 126) Then
                            Else
                                ' Cuts at the first rejected character and keeps everything before
                                ' it: "ab" followed by a tab and "cd" becomes "ab". Later rejected
                                ' characters in the snapshot cut at a higher position, which
                                ' leaves the already shorter text as it is.
                                TextBox_SSID.Text = Mid(TextBox_SSID.Text, 1, i - 1)
                            End If
                        End If
                    Next i
                    ' The cap applies after filtering: a 17-character SSID keeps its first 15
                    ' characters. This assignment re-enters the handler too, and that call finds
                    ' nothing to change.
                    If Len(TextBox_SSID.Text) > 15 Then
                        TextBox_SSID.Text = Mid(TextBox_SSID.Text, 1, 15)
                    Else
                    End If
            End Select
            ' Runs on every change, including the nested ones raised by the assignments above.
            check_ssid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same printable-ASCII filter as the SSID box with a 23-character cap, and does
    ''' not touch the tree.
    ''' </summary>
    Private Sub TextBox_wifi_password_TextChanged(sender As Object, e As EventArgs) Handles TextBox_wifi_password.TextChanged

        Try
            Dim i As Integer
            Dim code As Integer
            Dim password As String = TextBox_wifi_password.Text
            Select Case password
                Case ""
                Case Else
                    ' As in the SSID handler, the loop walks the snapshot in password while each
                    ' truncation re-enters this handler with the shorter text.
                    For i = 1 To Len(password)
                        If Len(password) <> 0 Then
                            code = Asc(Mid(password, i, 1))
                            If (code >= 32 And code <= 64) Or (code >= 65 And code <= 96) Or (code >= 97 And code <= 126) Then
                            Else
                                TextBox_wifi_password.Text = Mid(TextBox_wifi_password.Text, 1, i - 1)
                            End If
                        End If
                    Next i
                    ' A 30-character password keeps its first 23 characters.
                    If Len(TextBox_wifi_password.Text) > 23 Then
                        TextBox_wifi_password.Text = Mid(TextBox_wifi_password.Text, 1, 23)
                    Else
                    End If
            End Select
        Catch ex As Exception
            ' Unlike the expert handlers, this handler shows failures to the user in a message box
            ' instead of swallowing them.
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Stores the chosen function for the current sensor's ext0 output and shows only the controls
    ''' that function uses.
    ''' </summary>
    Private Sub ComboBox_out_function_ext0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_out_function_ext0.SelectedIndexChanged
        Try
            ' The raw SelectedIndex is stored, so the stored value is the list position, or -1
            ' when the selection is cleared.
            ext0_vyxod_cfg(sensor - 1).func = ComboBox_out_function_ext0.SelectedIndex
            ' Functions 7 and 8 hide every group and length control and reset them. Unchecking any
            ' checked group box raises its handler, which writes False into the matching group
            ' entry. Setting the length to "0" raises TextBox_output_len_ext0_TextChanged when the
            ' text differs, and that stores pulse_len 0.
            If (ComboBox_out_function_ext0.SelectedIndex = 7) Or (ComboBox_out_function_ext0.SelectedIndex = 8) Then
                Label_wired_vxod_ext0.Visible = False
                Label_output_group_armed_ext0.Visible = False
                Label_output_group_trevoga_ext0.Visible = False
                Label_check_group_ext0.Visible = False
                CheckBox_output_gr1_ext0.Visible = False
                CheckBox_output_gr2_ext0.Visible = False
                CheckBox_output_gr3_ext0.Visible = False
                CheckBox_output_gr4_ext0.Visible = False
                CheckBox_output_gr5_ext0.Visible = False
                CheckBox_output_gr6_ext0.Visible = False
                CheckBox_output_gr7_ext0.Visible = False
                CheckBox_output_gr8_ext0.Visible = False
                CheckBox_output_gr1_ext0.Checked = False
                CheckBox_output_gr2_ext0.Checked = False
                CheckBox_output_gr3_ext0.Checked = False
                CheckBox_output_gr4_ext0.Checked = False
                CheckBox_output_gr5_ext0.Checked = False
                CheckBox_output_gr6_ext0.Checked = False
                CheckBox_output_gr7_ext0.Checked = False
                CheckBox_output_gr8_ext0.Checked = False
                Label_output_len_ext0.Visible = False
                Label_output_len_ext0_.Visible = False
                TextBox_output_len_ext0.Visible = False
                TextBox_output_len_ext0.Text = "0"
            Else
                ' Everything is shown first and the tooltips are reset to group numbering; the
                ' blocks below then hide what the chosen function does not use. The eight group
                ' boxes stay visible for every function in this branch, and an index with no block
                ' below, such as -1, keeps all controls visible.
                Label_wired_vxod_ext0.Visible = True
                Label_output_group_armed_ext0.Visible = True
                Label_output_group_trevoga_ext0.Visible = True
                Label_check_group_ext0.Visible = True
                CheckBox_output_gr1_ext0.Visible = True
                CheckBox_output_gr2_ext0.Visible = True
                CheckBox_output_gr3_ext0.Visible = True
                CheckBox_output_gr4_ext0.Visible = True
                CheckBox_output_gr5_ext0.Visible = True
                CheckBox_output_gr6_ext0.Visible = True
                CheckBox_output_gr7_ext0.Visible = True
                CheckBox_output_gr8_ext0.Visible = True
                Label_output_len_ext0.Visible = True
                Label_output_len_ext0_.Visible = True
                TextBox_output_len_ext0.Visible = True
                Dim value As String
                value = "Группа-"
                ToolTip1.SetToolTip(CheckBox_output_gr1_ext0, value & "1")
                ToolTip1.SetToolTip(CheckBox_output_gr2_ext0, value & "2")
                ToolTip1.SetToolTip(CheckBox_output_gr3_ext0, value & "3")
                ToolTip1.SetToolTip(CheckBox_output_gr4_ext0, value & "4")
                ToolTip1.SetToolTip(CheckBox_output_gr5_ext0, value & "5")
                ToolTip1.SetToolTip(CheckBox_output_gr6_ext0, value & "6")
                ToolTip1.SetToolTip(CheckBox_output_gr7_ext0, value & "7")
                ToolTip1.SetToolTip(CheckBox_output_gr8_ext0, value & "8")
                ' Functions 0 and 5 use the trevoga group label and the length field.
                If (ComboBox_out_function_ext0.SelectedIndex = 0) Or (ComboBox_out_function_ext0.SelectedIndex = 5) Then
                    Label_output_group_trevoga_ext0.Visible = True
                    Label_output_len_ext0.Visible = True
                    Label_output_len_ext0_.Visible = True
                    TextBox_output_len_ext0.Visible = True
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Function 1 uses only the armed group label, with no length field.
                If (ComboBox_out_function_ext0.SelectedIndex = 1) Then
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    Label_output_len_ext0_.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = True
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Functions 2, 3 and 4 use the check group label and the length field.
                If (ComboBox_out_function_ext0.SelectedIndex = 2) Or (ComboBox_out_function_ext0.SelectedIndex = 3) Or (ComboBox_out_function_ext0.SelectedIndex = 4) Then
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = True
                    Label_output_len_ext0_.Visible = True
                    TextBox_output_len_ext0.Visible = True
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = True
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Function 9 uses the check group label without a length field.
                If (ComboBox_out_function_ext0.SelectedIndex = 9) Then
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    Label_output_len_ext0_.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = True
                    Label_wired_vxod_ext0.Visible = False
                End If
                ' Function 6 shows the wired input label and renames the eight box tooltips from
                ' group numbers to input numbers, overwriting the tooltips set just above.
                If (ComboBox_out_function_ext0.SelectedIndex = 6) Then
                    Label_output_group_trevoga_ext0.Visible = False
                    Label_output_len_ext0.Visible = False
                    Label_output_len_ext0_.Visible = False
                    TextBox_output_len_ext0.Visible = False
                    Label_output_group_armed_ext0.Visible = False
                    Label_check_group_ext0.Visible = False
                    Label_wired_vxod_ext0.Visible = True
                    value = "Вход-"
                    ToolTip1.SetToolTip(CheckBox_output_gr1_ext0, value & "1")
                    ToolTip1.SetToolTip(CheckBox_output_gr2_ext0, value & "2")
                    ToolTip1.SetToolTip(CheckBox_output_gr3_ext0, value & "3")
                    ToolTip1.SetToolTip(CheckBox_output_gr4_ext0, value & "4")
                    ToolTip1.SetToolTip(CheckBox_output_gr5_ext0, value & "5")
                    ToolTip1.SetToolTip(CheckBox_output_gr6_ext0, value & "6")
                    ToolTip1.SetToolTip(CheckBox_output_gr7_ext0, value & "7")
                    ToolTip1.SetToolTip(CheckBox_output_gr8_ext0, value & "8")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the pulse length a decimal number of at most 65535 and stores it as pulse_len of the
    ''' current sensor's ext0 output.
    ''' </summary>
    Private Sub TextBox_output_len_ext0_TextChanged(sender As Object, e As EventArgs) Handles TextBox_output_len_ext0.TextChanged
        Try
            Dim i As Integer
            ' len_text is a snapshot; every assignment to the box's Text raises this handler
            ' again, so the nested call validates and stores the new text before this call
            ' continues.
            Dim len_text As String = TextBox_output_len_ext0.Text
            Select Case len_text
                Case ""
                    ' An emptied box becomes "0"; the nested call stores 0, and this call then
                    ' stores 0 again at the end.
                    If len_text = "" Then
                        TextBox_output_len_ext0.Text = "0"
                    End If
                Case Else
                    For i = 1 To Len(len_text)
                        ' Only the ASCII digits 0 to 9 are accepted; the first other character
                        ' ends the scan.
                        If (Mid$(len_text, i, 1) <> "0" And Mid$(len_text, i, 1) <> "1" And Mid$(len_text, i, 1) <> "2" And Mid$(len_text, i, 1) <> "3" And Mid$(len_text, i, 1) <> "4" And Mid$(len_text, i, 1) <> "5" And Mid$(len_text, i, 1) <> "6" And Mid$(len_text, i, 1) <> "7" And Mid$(len_text, i, 1) <> "8" And Mid$(len_text, i, 1) <> "9") Then
                            ' Keeps the digits before the bad character: "12a4" becomes "12",
                            ' while a bad first character, as in "a12", gives "0".
                            len_text = Mid$(len_text, 1, i - 1)
                            If i = 1 Then
                                len_text = "0"
                            End If
                            TextBox_output_len_ext0.Text = len_text
                            Exit For
                        End If
                    Next i
                    If len_text = "" Then
                        TextBox_output_len_ext0.Text = "0"
                    Else
                        ' The length must fit in 16 bits, so anything above 65535 is replaced by
                        ' "0" rather than clamped: "70000" becomes "0". A digit string with more
                        ' than five significant digits becomes "0" without being converted.
                        If Len(len_text.TrimStart("0"c)) > 5 OrElse CInt(len_text) > 65535 Then
                            TextBox_output_len_ext0.Text = "0"
                        End If
                    End If
            End Select
            ' CInt reads the validated digits, so leading zeros drop out and "007" stores 7. The
            ' value is read back from the box, so whatever the checks above left there is what
            ' gets stored.
            ext0_vyxod_cfg(sensor - 1).pulse_len = CInt(TextBox_output_len_ext0.Text)
        Catch ex As Exception
            ' A slot index outside ext0_vyxod_cfg lands here and is reported in a message box, and
            ' the box keeps its text.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the invert flag straight into the current sensor's ext0 output. These one-line
    ''' handlers have no Try, so an out-of-range sensor raises from the event itself.
    ''' </summary>
    Private Sub CheckBox_invert_output_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_invert_output_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).invert = CheckBox_invert_output_ext0.Checked
    End Sub

    ''' <summary>
    ''' Box grN writes group(N - 1): gr1 sets group(0) and gr8 sets group(7). The resets in
    ''' ComboBox_out_function_ext0_SelectedIndexChanged reach the config array through these
    ''' handlers.
    ''' </summary>
    Private Sub CheckBox_output_gr1_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr1_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(0) = CheckBox_output_gr1_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr2_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr2_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(1) = CheckBox_output_gr2_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr3_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr3_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(2) = CheckBox_output_gr3_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr4_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr4_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(3) = CheckBox_output_gr4_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr5_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr5_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(4) = CheckBox_output_gr5_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr6_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr6_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(5) = CheckBox_output_gr6_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr7_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr7_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(6) = CheckBox_output_gr7_ext0.Checked
    End Sub

    Private Sub CheckBox_output_gr8_ext0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_output_gr8_ext0.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).group(7) = CheckBox_output_gr8_ext0.Checked
    End Sub

    ''' <summary>
    ''' Writes activate for the ext0 output and colours this sensor's two tree nodes oppositely:
    ''' with activate set, the node under node 1 turns grey and the one under node 5's child 8 turns
    ''' black, and the reverse happens when it is cleared.
    ''' </summary>
    Private Sub CheckBox_ext0_out_active_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_ext0_out_active.CheckedChanged
        ext0_vyxod_cfg(sensor - 1).activate = CheckBox_ext0_out_active.Checked
        If CheckBox_ext0_out_active.Checked Then
            TreeView_Config.Nodes.Item(1).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(sensor - 1).ForeColor = Color.Black
        Else
            TreeView_Config.Nodes.Item(1).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(sensor - 1).ForeColor = Color.Gray
        End If
    End Sub

    Private Sub CheckBox_in_active_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_in_active.CheckedChanged
        ' This box drives the same activate flag with the opposite sense, so unchecked sets
        ' activate to True. The colours follow activate exactly as in
        ' CheckBox_ext0_out_active_CheckedChanged, so either box leaves the tree in the same state
        ' for the same flag value.
        ext0_vyxod_cfg(sensor - 1).activate = Not CheckBox_in_active.Checked
        If CheckBox_in_active.Checked = False Then
            TreeView_Config.Nodes.Item(1).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(sensor - 1).ForeColor = Color.Black
        Else
            TreeView_Config.Nodes.Item(1).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes.Item(5).Nodes(8).Nodes(sensor - 1).ForeColor = Color.Gray
        End If
    End Sub

    Private Sub CheckBox_ext0_in_active_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_ext0_in_active.CheckedChanged
        ' Writes activate for the ext0 input and greys one node of a pair: when it is set, node
        ' 5's child for this sensor turns grey and node 1's devision child for it turns black.
        ext0_vxod_cfg(sensor - 1).activate = CheckBox_ext0_in_active.Checked
        If CheckBox_ext0_in_active.Checked Then
            TreeView_Config.Nodes.Item(5).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes.Item(1).Nodes(devision).Nodes(sensor - 1).ForeColor = Color.Black
        Else
            TreeView_Config.Nodes.Item(5).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes.Item(1).Nodes(devision).Nodes(sensor - 1).ForeColor = Color.Gray
        End If
    End Sub

    Private Sub CheckBox_out_active_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_out_active.CheckedChanged
        ' Drives the same ext0 input activate flag inverted: unchecked sets it True, and the
        ' colours match CheckBox_ext0_in_active_CheckedChanged for that flag value.
        ext0_vxod_cfg(sensor - 1).activate = Not CheckBox_out_active.Checked
        If CheckBox_out_active.Checked = False Then
            TreeView_Config.Nodes.Item(5).Nodes(sensor - 1).ForeColor = Color.Gray
            TreeView_Config.Nodes.Item(1).Nodes(devision).Nodes(sensor - 1).ForeColor = Color.Black
        Else
            TreeView_Config.Nodes.Item(5).Nodes(sensor - 1).ForeColor = Color.Black
            TreeView_Config.Nodes.Item(1).Nodes(devision).Nodes(sensor - 1).ForeColor = Color.Gray
        End If
    End Sub
End Class
