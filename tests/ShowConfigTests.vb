''' <summary>
''' show_config, the inverse of refresh_config: the round trip, opening a settings file, and the
''' record, bit, text and number encodings it reads.
''' </summary>
Public Class ShowConfigTests
    ''' <summary>
    ''' Instance fields of either visibility, so the private *_cfg arrays of Form_main are found as
    ''' well.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ' Puts values other than the factory ones into every *_cfg array and the global controls.
    Friend Shared Sub SetNonFactory(ByVal session As FormSession)
        Dim form As Form_main = session.Form
        ' Counts every structure member across all arrays, so members visited one after another
        ' get different values from Value.
        Dim n As Integer = 0
        For Each field As FieldInfo In GetType(Form_main).GetFields(Hidden).Where(Function(f) f.Name.EndsWith("_cfg"))
            Dim items As Array = CType(field.GetValue(form), Array)
            ' The element's position within its own array, row by row for two-dimensional arrays.
            ' Value uses it for per-element texts.
            Dim index As Integer = 0
            For Each position As Integer() In Positions(items)
                ' GetValue returns a boxed copy, and member.SetValue on it changes only that box.
                Dim item As ValueType = CType(items.GetValue(position), ValueType)
                For Each member As FieldInfo In item.GetType().GetFields()
                    n += 1
                    member.SetValue(item, Value(field.Name, member, member.GetValue(item), index, n))
                Next
                ' Writing the box back is what changes the array. Without it, every *_cfg array
                ' would keep its factory values.
                items.SetValue(item, position)
                index += 1
            Next
        Next
        ' A private field rather than a control, so it is set through the session.
        session.SetMember("ext_board_type", New Integer() {1, 2, 3, 0})
        form.ComboBox_protocol.SelectedIndex = 2
        form.TextBox_Server1.Text = "main.example"
        form.TextBox_Port1.Text = "5000"
        form.TextBox_Server2.Text = "backup.example"
        form.TextBox_Port2.Text = "5001"
        form.TextBox_ID.Text = "0042"
        form.TextBox_APN.Text = "internet"
        form.TextBox_gprs_username.Text = "user"
        form.TextBox_gprs_password.Text = "secret"
        form.TextBox_SSID.Text = "home"
        form.TextBox_wifi_password.Text = "wifi-pass"
        form.ComboBox_counter_type.SelectedIndex = 1
        form.ComboBox_uart_baud.SelectedIndex = 6
        form.ComboBox_period_unit.SelectedIndex = 2
        form.TextBox_send_period.Text = "45"
        form.TextBox_gprs_period.Text = "7"
        form.TextBox_port.Text = "5000"
        form.TextBox_code.Text = "4321"
        form.TextBox_tx_code.Text = "10011"
        form.TextBox_jumming_beep.Text = "3"
        form.TextBox_counters_timeout_len.Text = "99"
        form.TextBox_balance_ussd.Text = "*111#"
        form.TextBox_balance_level.Text = "300"
        form.TextBox_Sirena_Len.Text = "90"
        form.TextBox_external_bbp.Text = "120"
        form.TextBox_oko_kb_code.Text = "5555"
        form.TextBox_force_code.Text = "9999"
        form.ComboBox_timezone.SelectedIndex = 15
        form.ComboBox_oxr_vxod_type.SelectedIndex = 1
        form.ComboBox_acc_capacity.SelectedIndex = 2
        form.ComboBox_485_arm_delay.SelectedIndex = 3
        form.ComboBox_1W_arm_delay.SelectedIndex = 2
        For Each box As CheckBox In {form.CheckBox_timezone_summer, form.CheckBox_tamper, form.CheckBox_input_group3, form.CheckBox_KB_group5,
                form.CheckBox_armed_gr2, form.CheckBox_block_arm, form.CheckBox_gprs_on, form.CheckBox_clear_buffer, form.CheckBox_sms_not_owner_denied}
            box.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Yields index arrays for Array.GetValue and SetValue: {i} for rank 1, otherwise {i, j} row by
    ''' row. A 2 by 3 array gives {0,0},{0,1},{0,2},{1,0},{1,1},{1,2}.
    ''' </summary>
    Private Shared Iterator Function Positions(ByVal items As Array) As IEnumerable(Of Integer())
        If items.Rank = 1 Then
            For i As Integer = 0 To items.Length - 1
                Yield {i}
            Next
        Else
            For i As Integer = 0 To items.GetLength(0) - 1
                For j As Integer = 0 To items.GetLength(1) - 1
                    Yield {i, j}
                Next
            Next
        End If
    End Function

    ' A value each field can hold, different from the factory one.
    Private Shared Function Value(ByVal array As String, ByVal member As FieldInfo, ByVal current As Object, ByVal index As Integer, ByVal n As Integer) As Object
        ' Chosen by field type first, then by field name, falling back to n Mod 4, which is 0 to
        ' 3.
        Select Case member.FieldType
            Case GetType(Boolean)
                ' True for every third n.
                Return n Mod 3 = 0
            Case GetType(Boolean())
                ' Always eight flags, shifted with n so neighbouring members differ.
                Return Enumerable.Range(0, 8).Select(Function(b) (b + n) Mod 3 = 0).ToArray()
            Case GetType(Byte())
                ' Keeps the current array's length. Byte i becomes (i + n) Mod 200, so n = 5 gives
                ' 5, 6, 7 and so on.
                Return CType(current, Byte()).Select(Function(b, i) CByte((i + n) Mod 200)).ToArray()
        End Select
        Select Case member.Name
            Case "Tmin", "Tmax"
                ' Ranges from 0 down to -19, so negative values are exercised.
                Return -(n Mod 20)
            Case "pulse", "pulse_len", "filtr_low"
                Return 300 + n
            Case "code"
                ' Always 16 characters: Substring(k) leaves 16 - k and k more are appended. Index
                ' 3 gives "3456789ABCDEF" followed by "012".
                If array = "termo_cfg" Then Return "0123456789ABCDEF".Substring(index Mod 8) & "01234567".Substring(0, index Mod 8)
                ' Eight upper-case hex digits, different for each element.
                If array = "radio_cfg" Then Return (1000000 + index * 4321).ToString("X8")
                ' Here code is a number from 0 to 31.
                If array = "expert_cfg" Then Return n Mod 32
                Return "01020304"
            Case "phone"
                ' Needs index at most 9, because the string has 12 characters. Index 0 gives "+38"
                ' and index 2 gives "+3805".
                Return "+38050123456".Substring(0, 3 + index)
            Case "pin"
                ' Even elements get an empty pin; odd ones get values such as "2111" for index 1
                ' and "4333" for index 3.
                Return If(index Mod 2 = 0, "", (1000 + index * 1111).ToString())
            Case "name", "vxod_ok", "vxod_no", "vxod_low"
                ' Element 4's name becomes "NA4", and element 0's vxod_ok becomes "VX0".
                Return member.Name.Substring(0, 2).ToUpper() & index
            Case "Vmin", "Vmax"
                ' Mod binds before +, so index 2 with n = 13 gives 34 + 3, which is "37".
                Return (index * 17 + n Mod 5).ToString()
        End Select
        Return n Mod 4
    End Function

    <Fact>
    Public Sub RoundTripGivesTheSameImage()
        Using session As New FormSession()
            Dim factory As Byte() = session.Image()
            SetNonFactory(session)
            Dim saved As Byte() = session.Image()
            ' Proves SetNonFactory changed something the image encodes.
            Assert.NotEqual(factory, saved)
            session.CallMember("set_default")
            ' set_default must give back exactly the factory image; otherwise the check after Show
            ' could pass on leftover values.
            Assert.Equal(factory, session.Image())
            session.Show(saved)
            Assert.Equal("internet", session.Form.TextBox_APN.Text)
            ' Byte-for-byte equality means show_config read back everything SetNonFactory set.
            Assert.Equal(saved, session.Image())
            Assert.Empty(session.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningASavedFileShowsItsValues()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".p_c")
        Dim again As String = path & "2.p_c"
        Using session As New FormSession()
            Dim form As Form_main = session.Form
            form.TextBox_APN.Text = "file.apn"
            form.TextBox_Server1.Text = "file.example"
            form.TextBox_port.Text = "7001"
            form.ComboBox_counter_type.SelectedIndex = 2
            ' The path the session answers with on the next save or open click. It is set again
            ' before each click.
            session.FileToAnswer = path
            form.Button_save_file.PerformClick()
            ' Clears the form so the values checked below can only come from the file.
            form.Button_default.PerformClick()
            Assert.Equal("", form.TextBox_APN.Text)
            session.FileToAnswer = path
            form.Button_open_file.PerformClick()
            Assert.Equal("file.apn", form.TextBox_APN.Text)
            Assert.Equal("file.example", form.TextBox_Server1.Text)
            Assert.Equal("7001", form.TextBox_port.Text)
            Assert.Equal(2, form.ComboBox_counter_type.SelectedIndex)
            ' Not set above, yet expected to read 115200 after opening.
            Assert.Equal("115200", form.ComboBox_uart_baud.Text)
            ' Saving over a longer file leaves nothing of it behind.
            IO.File.WriteAllBytes(again, New Byte(9999) {})
            session.FileToAnswer = again
            form.Button_save_file.PerformClick()
            ' Equal contents mean the save truncated the 10000-byte file instead of writing over
            ' only its start.
            Assert.Equal(IO.File.ReadAllBytes(path), IO.File.ReadAllBytes(again))
            Assert.Empty(session.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub AFileWithAWrongChecksumIsNotShown()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".p_c")
        Using session As New FormSession()
            Dim form As Form_main = session.Form
            form.TextBox_APN.Text = "broken.apn"
            Dim image As Byte() = session.Image()
            ' Flips the lowest bit of one byte, which the test expects to break the checksum. The
            ' image holds "broken.apn" while the form is then set to "kept.apn", so any load would
            ' show.
            image(8192) = CByte(image(8192) Xor 1)
            IO.File.WriteAllBytes(path, image)
            form.TextBox_APN.Text = "kept.apn"
            session.FileToAnswer = path
            form.Button_open_file.PerformClick()
            Assert.Equal({"ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!"}, session.Shown)
            ' The form keeps its own value, so nothing from the bad file was loaded.
            Assert.Equal("kept.apn", form.TextBox_APN.Text)
        End Using
    End Sub

    ' Sets the data of record key in place, or appends the record where the fill starts.
    Private Shared Sub PutRecord(ByVal image As Byte(), ByVal key As Integer, ByVal data1 As Integer, ByVal data2 As Integer)
        ' Records start at offset 4100, four bytes each: data2, data1, then the key's low and high
        ' byte. The scan stops at the matching key or at the first FF FF key, and one of them must
        ' come before the array ends.
        Dim adr As Integer = 4100
        While image(adr + 2) + 256 * image(adr + 3) <> key And image(adr + 2) + 256 * image(adr + 3) <> &HFFFF
            adr += 4
        End While
        ' For key 132 with data1 Asc("5") and data2 Asc("0"), this writes 48, 53, 132, 0.
        image(adr) = CByte(data2)
        image(adr + 1) = CByte(data1)
        image(adr + 2) = CByte(key Mod 256)
        image(adr + 3) = CByte(key \ 256)
    End Sub

    Private Shared Function Item(Of T)(ByVal session As FormSession, ByVal array As String, ByVal index As Integer) As T
        ' Reads one element of a *_cfg array by name. T must be that array's element structure.
        Return CType(CType(session.GetMember(array), Array).GetValue(index), T)
    End Function

    <Fact>
    Public Sub RecordsAreReadByKey()
        Using session As New FormSession()
            Dim image As Byte() = session.Image()
            ' Owner 2's phone "12345" takes keys 9 to 11, the odd last digit with a 0.
            PutRecord(image, 9, Asc("1"), Asc("2"))
            PutRecord(image, 10, Asc("3"), Asc("4"))
            PutRecord(image, 11, Asc("5"), 0)
            ' Keys 132 to 134 are expected as TextBox_port "5001": each record is read data1
            ' first, then data2, and the record with zero data ends the text.
            PutRecord(image, 132, Asc("5"), Asc("0"))
            PutRecord(image, 133, Asc("0"), Asc("1"))
            PutRecord(image, 134, 0, 0)
            ' Expected as termo_cfg(1).code: two hex digits per byte, data1 before data2, giving
            ' "0A1B2C3D4E5F6071".
            PutRecord(image, 104, &HA, &H1B)
            PutRecord(image, 105, &H2C, &H3D)
            PutRecord(image, 106, &H4E, &H5F)
            PutRecord(image, 107, &H60, &H71)
            ' One record carries two sensors' values: 99 is expected for termo_cfg(2) and -10 for
            ' termo_cfg(3), since &HF6 is -10 as a signed byte.
            PutRecord(image, 225, &H80, &HF6)
            ' &HFB is -5 as a signed byte, expected as radio_cfg(0).Tmin.
            PutRecord(image, 69, &HFB, 40)
            ' One byte per input. data1 128+5 is expected as input 0 silent with delay 5, and
            ' data2 64+63 as input 1 24-hour with delay 63.
            PutRecord(image, 240, 128 + 5, 64 + 63)
            PutRecord(image, 135, &H20, 48)
            PutRecord(image, 190, 64 + 5, 9)
            ' &H81 has bits 0 and 7 set, expected as groups 1 and 8 armed and group 2 not.
            PutRecord(image, 67, 8, &H81)
            ' 3 + 16*2 is expected as 3 for ComboBox_485_arm_delay and 2 for
            ' ComboBox_1W_arm_delay, one per nibble.
            PutRecord(image, 181, 0, 3 + 16 * 2)
            session.Show(image)
            Dim form As Form_main = session.Form
            Assert.Equal("12345", Item(Of Form_main.owner_str)(session, "owner_cfg", 1).phone)
            Assert.Equal("", Item(Of Form_main.owner_str)(session, "owner_cfg", 0).phone)
            Assert.Equal("5001", form.TextBox_port.Text)
            Assert.Equal("0A1B2C3D4E5F6071", Item(Of Form_main.termo_str)(session, "termo_cfg", 1).code)
            Assert.Equal(99, Item(Of Form_main.termo_str)(session, "termo_cfg", 2).Tn)
            Assert.Equal(-10, Item(Of Form_main.termo_str)(session, "termo_cfg", 3).Tn)
            Assert.Equal(-5, Item(Of Form_main.radio_str)(session, "radio_cfg", 0).Tmin)
            Dim first As Form_main.vxod_str = Item(Of Form_main.vxod_str)(session, "vxod_cfg", 0)
            Dim second As Form_main.vxod_str = Item(Of Form_main.vxod_str)(session, "vxod_cfg", 1)
            Assert.Equal({True, False, 5}, New Object() {first.silent, first._24h, first.delay})
            Assert.Equal({False, True, 63}, New Object() {second.silent, second._24h, second.delay})
            Assert.Equal(2, form.ComboBox_parity.SelectedIndex)
            Assert.Equal(6, form.ComboBox_uart_baud.SelectedIndex)
            Assert.Equal(2, form.ComboBox_period_unit.SelectedIndex)
            Assert.Equal("5", form.TextBox_send_period.Text)
            Assert.Equal("9", form.TextBox_gprs_period.Text)
            Assert.False(form.CheckBox_clear_buffer.Checked)
            Assert.True(form.CheckBox_armed_gr1.Checked And form.CheckBox_armed_gr8.Checked And Not form.CheckBox_armed_gr2.Checked)
            Assert.Equal(3, form.ComboBox_485_arm_delay.SelectedIndex)
            Assert.Equal(2, form.ComboBox_1W_arm_delay.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub BitsAndTextsAreReadByAddress()
        Using session As New FormSession()
            Dim image As Byte() = session.Image()
            ' &H85 is 1000 0101. Read from bit 0 upward, inputs 0, 2 and 7 get sms, matching the
            ' list asserted below.
            image(2112) = &H85
            image(2115) = 2
            image(3255) = 128 + 1
            ' 57 is 00 11 10 01. Two bits per board, taken from the low end, give 1, 2, 3, 0.
            image(2170) = 57
            ' 3*64+1 packs the same way, giving 1, 0, 0, 3 for the first four ext0 inputs.
            image(3262) = 3 * 64 + 1
            image(826) = 2
            Dim letters As Byte() = System.Text.Encoding.ASCII.GetBytes("ABCDEFGHIJKLMNOPQRSTUV")
            Array.Copy(letters, 0, image, 0, 3)
            ' The test expects "ABC", so this byte after the three letters ends the text.
            image(3) = 10
            ' Sixteen letters with no end byte are read as the full 16-character vxod_no.
            Array.Copy(letters, 0, image, 48, 16)
            Array.Copy(letters, 0, image, 512 + 16, 4)
            ' "ABCD" followed by 0 is expected as owner 1's name.
            image(512 + 20) = 0
            ' A zero first byte is expected as an empty pin for owner 0.
            image(3695) = 0
            session.Show(image)
            Dim vxod As Form_main.vxod_str() = CType(session.GetMember("vxod_cfg"), Form_main.vxod_str())
            Assert.Equal({True, False, True, False, False, False, False, True}, vxod.Take(8).Select(Function(v) v.sms).ToArray())
            Assert.True(Item(Of Form_main.radio_str)(session, "radio_cfg", 9).sms)
            Assert.True(Item(Of Form_main.IButton_str)(session, "IButton_cfg", 8).multimode)
            Assert.False(Item(Of Form_main.IButton_str)(session, "IButton_cfg", 11).multimode)
            Assert.Equal({1, 2, 3, 0}, CType(session.GetMember("ext_board_type"), Integer()))
            Dim ext0 As Form_main.vxod_str() = CType(session.GetMember("ext0_vxod_cfg"), Form_main.vxod_str())
            Assert.Equal({1, 0, 0, 3}, ext0.Take(4).Select(Function(v) v.type).ToArray())
            Assert.True(session.Form.CheckBox_timezone_summer.Checked)
            Assert.False(session.Form.CheckBox_tamper.Checked)
            Assert.Equal("ABC", vxod(0).vxod_ok)
            Assert.Equal("ABCDEFGHIJKLMNOP", Item(Of Form_main.vxod_str)(session, "ext0_vxod_cfg", 0).vxod_no)
            Assert.Equal("ABCD", Item(Of Form_main.owner_str)(session, "owner_cfg", 1).name)
            Assert.Equal("", Item(Of Form_main.owner_str)(session, "owner_cfg", 0).pin)
        End Using
    End Sub

    <Fact>
    Public Sub NumbersAreReadByAddress()
        Using session As New FormSession()
            Dim form As Form_main = session.Form
            Dim image As Byte() = session.Image()
            ' &HE8 and 3 are 1000 in little-endian order (3*256 + 232), expected as
            ' vyxod_cfg(0).pulse_len.
            image(3916) = &HE8
            image(3917) = 3
            ' 4095*120/328 is 1498.17, which CInt rounds to 1498 and stores as 218 and 5. The test
            ' expects TextBox_external_bbp to show 120 from it.
            Dim count As Integer = CInt(4095 * 120 / 328)
            image(3870) = CByte(count Mod 256)
            image(3871) = CByte(count \ 256)
            ' Each pair is a byte for offset 825 and the timezone index expected after Show, where
            ' -1 means nothing is selected. The same image is shown each time with only that byte
            ' changed.
            For Each pair As Integer() In {New Integer() {252, 13}, New Integer() {48, 0}, New Integer() {0, 12}, New Integer() {52, -1}}
                image(825) = CByte(pair(0))
                session.Show(image)
                Assert.Equal(pair(1), form.ComboBox_timezone.SelectedIndex)
            Next
            Assert.Equal(1000, Item(Of Form_main.vyxod_str)(session, "vyxod_cfg", 0).pulse_len)
            Assert.Equal("120", form.TextBox_external_bbp.Text)
        End Using
    End Sub
End Class
