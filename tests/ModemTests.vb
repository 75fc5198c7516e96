''' <summary>
''' The main window against the stand-in modem on a serial pty pair (socat), driven through its
''' buttons and port list. The stand-in is MODEM_STANDIN, run with Mono.
''' </summary>
Public Class ModemSession
    Inherits FormSession

    ''' <summary>
    ''' Shared by all sessions and raised by each constructor. The first session gets /dev/ttyS91
    ''' and the temp link modem91, the next gets 92, so no two sessions in one run share link names.
    ''' </summary>
    Private Shared number As Integer = 90
    ''' <summary>
    ''' The pty end the form opens. It is placed under /dev/ttyS so that the form's refreshed port
    ''' list includes it, which RefreshingThePortListShowsTheStandInsPort checks.
    ''' </summary>
    Public ReadOnly Link As String
    Public ReadOnly SettingsFile As String
    ''' <summary>
    ''' The other pty end, given to the modem process as its port.
    ''' </summary>
    Private ReadOnly farEnd As String
    ''' <summary>
    ''' Both stay Nothing until StartModem runs. Dispose skips the ones that are still Nothing.
    ''' </summary>
    Private socat, modem As Process

    Public Sub New()
        number += 1
        Link = "/dev/ttyS" & number
        farEnd = IO.Path.Combine(IO.Path.GetTempPath(), "modem" & number)
        ' A GUID name keeps each session's settings file apart, so one test's writes never reach
        ' another test's image.
        SettingsFile = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".p_c")
    End Sub

    ' Starts the pty pair and the stand-in, which begins with image as its settings.
    Public Sub StartModem(ByVal image As Byte())
        ' Written before the modem process starts, because the process is given this path as its
        ' starting settings.
        IO.File.WriteAllBytes(SettingsFile, image)
        RemoveLinks()
        ' socat joins two raw, echo-free ptys and makes Link and farEnd links to them, so bytes
        ' the form writes on Link come out at farEnd.
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Link & " pty,raw,echo=0,link=" & farEnd)
        ' The links exist only once socat is up. 5 is the limit given to WaitFor, and missing it
        ' fails the test here rather than at open.
        Assert.True(WaitFor(Function() IO.File.Exists(Link) And IO.File.Exists(farEnd), 5))
        ' The trailing arguments come back in the handshake. OKO-PRO, 123456789012345 and 5.12
        ' make up Expected, and 20 appears as RSSI=20 in the logging test.
        modem = Process.Start("mono", Environment.GetEnvironmentVariable("MODEM_STANDIN") & " " & farEnd & " " & SettingsFile & " OKO-PRO 123456789012345 5.12 20")
        ' Gives the modem process time to open its end before the form sends anything.
        Pump(500)
    End Sub

    ' Refreshes the port list, picks the stand-in's port and opens it; waits for the handshake.
    Public Sub OpenPort()
        ' Refresh must come first. The list does not change on its own, as the port-list test
        ' shows, so selecting Link before a refresh would match no item.
        Form.Button_refresh_ports.PerformClick()
        Form.ComboBox_port.SelectedItem = Link
        Form.Button_open_port.PerformClick()
        ' The version label gets "SW:" only once the handshake reply is shown, so this is the wait
        ' for the handshake.
        Assert.True(WaitFor(Function() Form.Label_version.Text.Contains("SW:")))
        Pump(200)
    End Sub

    Public Overrides Sub Dispose()
        ' The button shows this caption only while the port is open. Closing through the button
        ' runs the form's own close path while the form still exists.
        If Form.Button_open_port.Text = "Закрити порт" Then Form.Button_open_port.PerformClick()
        MyBase.Dispose()
        ' The modem process is stopped before socat, after the form has let go of the port.
        For Each started As Process In {modem, socat}
            If started IsNot Nothing AndAlso Not started.HasExited Then started.Kill()
        Next
        RemoveLinks()
    End Sub

    ' A killed socat leaves its links behind.
    Private Sub RemoveLinks()
        ' IO.File.Delete does nothing for a missing file, so this also works before socat has ever
        ' run.
        IO.File.Delete(Link)
        IO.File.Delete(farEnd)
    End Sub
End Class

Public Class ModemTests
    ''' <summary>
    ''' The version label text the handshake builds from the arguments passed to the modem process
    ''' in StartModem.
    ''' </summary>
    Private Const Expected As String = "HW: OKO-PRO, IMEI: 123456789012345, SW: 5.12"

    <Fact>
    Public Sub RefreshingThePortListShowsTheStandInsPort()
        Using session As New ModemSession()
            session.StartModem(session.Image())
            ' The link must be absent before the click, which proves only the refresh adds it.
            Assert.DoesNotContain(session.Link, session.Form.ComboBox_port.Items.Cast(Of String))
            session.Form.Button_refresh_ports.PerformClick()
            Assert.Contains(session.Link, session.Form.ComboBox_port.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub OpeningThePortRunsTheHandshakeAndClosingResetsTheButtons()
        Using session As New ModemSession()
            Dim form As Form_main = session.Form
            session.StartModem(session.Image())
            session.OpenPort()
            Assert.Equal(Expected, form.Label_version.Text)
            Assert.Equal("123456789012345", form.TextBox_imei.Text)
            ' Upload, download and start are expected enabled only after a successful open.
            Assert.True(form.Button_upload.Enabled And form.Button_download.Enabled And form.Button_start_.Enabled)
            form.Button_open_port.PerformClick()
            Assert.Equal("Відкрити порт", form.Button_open_port.Text)
            Assert.False(form.Button_upload.Enabled Or form.Button_download.Enabled Or form.Button_start_.Enabled)
            Assert.True(form.ComboBox_port.Enabled)
            ' Shown holds the messages the session captured; empty means opening and closing
            ' produced none.
            Assert.Empty(session.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningWithNoPortChosenAsksForTheModem()
        ' A plain FormSession with no modem. Clearing both the items and the text leaves no port
        ' to open.
        Using session As New FormSession()
            session.Form.ComboBox_port.Items.Clear()
            session.Form.ComboBox_port.Text = ""
            session.Form.Button_open_port.PerformClick()
            FormSession.Pump(200)
            ' Exactly one message is expected: the one asking to connect the modem and refresh the
            ' list or restart.
            Assert.Equal({"Необхідно підключити модем поновити список портів або перезапустити додаток"}, session.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingSettingsFromTheModemShowsThem()
        Using session As New ModemSession()
            Dim form As Form_main = session.Form
            form.TextBox_APN.Text = "modem.apn"
            form.TextBox_Server1.Text = "modem.example"
            ' The image is taken while APN and Server1 hold these values. Button_default then
            ' clears the form, so after reading they can only have come from the modem.
            Dim inModem As Byte() = session.Image()
            form.Button_default.PerformClick()
            session.StartModem(inModem)
            session.OpenPort()
            form.Button_upload.PerformClick()
            Assert.True(FormSession.WaitFor(Function() session.Shown.Count > 0))
            Assert.Equal({"Налаштування зчитані успішно"}, session.Shown)
            Assert.Equal("modem.apn", form.TextBox_APN.Text)
            Assert.Equal("modem.example", form.TextBox_Server1.Text)
            ' Read images are stored under config, named with hardware, IMEI and version (dots as
            ' underscores) plus _u_. One of them must equal the bytes the modem started with.
            Dim stored As String() = IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "config"), "OKO-PRO_123456789012345_5_12_u_*.p_c")
            Assert.Contains(stored, Function(file) IO.File.ReadAllBytes(file).SequenceEqual(inModem))
            ' The upload button must be back to its idle caption once reading ends.
            Assert.Equal("Зчитати налаштування з модему", form.Button_upload.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WritingSettingsToTheModemKeepsThemThere()
        Using session As New ModemSession()
            Dim form As Form_main = session.Form
            session.StartModem(session.Image())
            session.OpenPort()
            form.TextBox_APN.Text = "written.apn"
            form.Button_download.PerformClick()
            Assert.True(FormSession.WaitFor(Function() session.Shown.Count > 0))
            Assert.Equal({"Налаштування записані успішно"}, session.Shown)
            ' Cloned so the comparisons use Config exactly as it stood just after writing.
            Dim written As Byte() = CType(session.Config.Clone(), Byte())
            ' The modem process must have stored exactly what the form sent.
            Assert.Equal(written, IO.File.ReadAllBytes(session.SettingsFile))
            ' Written images are stored with _d_ where read ones have _u_.
            Dim stored As String() = IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "config"), "OKO-PRO_123456789012345_5_12_d_*.p_c")
            Assert.Contains(stored, Function(file) IO.File.ReadAllBytes(file).SequenceEqual(written))
            form.Button_default.PerformClick()
            Assert.Equal("", form.TextBox_APN.Text)
            ' Cleared so the wait below counts only the message from the read that follows.
            session.Shown.Clear()
            FormSession.WaitFor(Function() form.Button_upload.Enabled)
            form.Button_upload.PerformClick()
            Assert.True(FormSession.WaitFor(Function() session.Shown.Count > 0))
            ' The default click emptied the APN, so seeing this value proves it came back from the
            ' modem.
            Assert.Equal("written.apn", form.TextBox_APN.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnImageTheModemRejectsGivesTheChecksumMessage()
        Using session As New ModemSession()
            Dim form As Form_main = session.Form
            Dim before As Byte() = session.Image()
            session.StartModem(before)
            session.OpenPort()
            ' No arming input type selected: refresh_config stops half way, without a checksum.
            form.ComboBox_oxr_vxod_type.SelectedIndex = -1
            form.Button_download.PerformClick()
            ' More than one message is awaited; only the last is checked, and it must be the
            ' checksum error.
            Assert.True(FormSession.WaitFor(Function() session.Shown.Count > 1))
            Assert.Equal("ПОМИЛКА КОНТРОЛЬНОІ СУМЫ!!!", session.Shown.Last())
            ' The modem's settings file is unchanged, so the rejected image was not kept.
            Assert.Equal(before, IO.File.ReadAllBytes(session.SettingsFile))
        End Using
    End Sub

    <Fact>
    Public Sub LoggingShowsAndStoresTheStreamAndTheGsmLevel()
        Using session As New ModemSession()
            Dim form As Form_main = session.Form
            session.StartModem(session.Image())
            session.OpenPort()
            ' Brings up the tab holding the log box before logging starts.
            form.TabControl2.SelectedTab = form.TabPage8
            ' The thread of every change to the visible box: the window's own, or it freezes.
            Dim threads As New Concurrent.ConcurrentQueue(Of Integer)
            AddHandler form.RichTextBox1_.TextChanged, Sub() threads.Enqueue(Thread.CurrentThread.ManagedThreadId)
            form.Button_start_.PerformClick()
            ' RSSI=20 matches the level passed to the modem process, and "tick 2" shows the stream
            ' has advanced past its first tick.
            Assert.True(FormSession.WaitFor(Function() form.Label_GSM_level_.Text.Contains("RSSI=20") And form.RichTextBox1_.Text.Contains("tick 2")))
            Assert.All(threads, Sub(id) Assert.Equal(Thread.CurrentThread.ManagedThreadId, id))
            ' With RSSI 20 the label is expected to carry the high-level word as well.
            Assert.Contains("ВЫСОКИЙ", form.Label_GSM_level_.Text)
            form.Button_stop_.PerformClick()
            ' Two equal snapshots taken 1500 apart show that no more text arrives after stop.
            FormSession.Pump(1500)
            Dim shown As String = form.RichTextBox1_.Text
            FormSession.Pump(1500)
            Assert.Equal(shown, form.RichTextBox1_.Text)
            Dim logs As String() = IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "log"), "OKO-PRO_123456789012345_5_12_log_*.txt")
            ' The stored log must hold the tick line, then CRLF, then a line opening with the IMEI
            ' in braces.
            Assert.Contains(logs, Function(file) IO.File.ReadAllText(file).Contains("stand-in modem: tick 2" & vbCrLf & "{123456789012345,"))
            Assert.Empty(session.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub AOneByteChunkOnceTheLogBoxIsFullIsLogged()
        Using session As New FormSession()
            Dim form As Form_main = session.Form
            ' ReadData is called directly, so the private log file name and mode it relies on are
            ' set by reflection first. A temp file keeps this log out of the log folder.
            session.SetMember("File_Name_log", IO.Path.GetTempFileName())
            session.SetMember("Mode", 0)
            ' RichTextBox1, not the visible RichTextBox1_, is filled to 4001 characters so the
            ' single byte arrives when the box is already over the limit.
            form.RichTextBox1.Text = New String("x"c, 4001)
            session.CallMember("ReadData", New Byte() {65}, 1)
            ' The expected result is the old text cut to its last 202 characters with "A" (byte
            ' 65) appended, and no message.
            Assert.Equal(New String("x"c, 202) & "A", form.RichTextBox1.Text)
            Assert.Empty(session.Shown)
        End Using
    End Sub
End Class
