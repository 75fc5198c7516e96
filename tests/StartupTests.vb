''' <summary>
''' The program's start: the main window as Form_main_Load leaves it.
''' </summary>
Public Class StartupTests
    <Fact>
    Public Sub MainWindowOpensWithFactorySettingsAndThePortList()
        Using session As New FormSession()
            Dim form As Form_main = session.Form
            ' The window has just loaded, so nothing should be recorded in Shown yet.
            Assert.Empty(session.Shown)
            Assert.True(form.Visible)
            Assert.Same(form.TabPage7, form.TabControl2.SelectedTab)
            ' The combo box must list exactly the ports the system reports, in the same order, so
            ' loading adds no extra entries.
            Assert.Equal(IO.Ports.SerialPort.GetPortNames(), form.ComboBox_port.Items.Cast(Of String).ToArray())
            Assert.Equal("server.alarm-hub.example", form.TextBox_Server1.Text)
            Assert.Equal("25001", form.TextBox_port.Text)
            Assert.Equal("9600", form.ComboBox_uart_baud.Text)
            Assert.Equal(0, form.ComboBox_counter_type.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub FactorySettingsBuildAValidImage()
        Using session As New FormSession()
            ' The factory settings are applied by calling set_default by name through the session.
            session.CallMember("set_default")
            Dim image As Byte() = session.Image()
            ' The image built from the defaults must be exactly this length.
            Assert.Equal(8193, image.Length)
            Assert.True(session.Form.Check_config())
            ' Neither building the image nor checking it may record anything in Shown.
            Assert.Empty(session.Shown)
        End Using
    End Sub
End Class
