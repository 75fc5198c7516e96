''' <summary>
''' One run of the program's main window for a test: the form as the program makes it, shown so
''' that its Load runs, its private members, and answers to the dialogs it opens. Message boxes
''' are answered with OK and their texts kept in Shown; a file dialog gets FileToAnswer.
''' </summary>
Public Class FormSession
    Implements IDisposable

    Public ReadOnly Form As Form_main
    Public ReadOnly Shown As New List(Of String)
    Public FileToAnswer As String
    Private ReadOnly answerTimer As New System.Windows.Forms.Timer
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New()
        answerTimer.Interval = 50
        AddHandler answerTimer.Tick, AddressOf Answer
        answerTimer.Start()
        Form = New Form_main()
        Form.Show()
        Pump(300)
    End Sub

    Public Function GetMember(ByVal name As String) As Object
        Return GetType(Form_main).GetField(name, Hidden).GetValue(Form)
    End Function

    Public Sub SetMember(ByVal name As String, ByVal value As Object)
        GetType(Form_main).GetField(name, Hidden).SetValue(Form, value)
    End Sub

    Public Function CallMember(ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return GetType(Form_main).GetMethod(name, Hidden).Invoke(Form, args)
    End Function

    Public ReadOnly Property Config As Byte()
        Get
            Return CType(GetMember("Config"), Byte())
        End Get
    End Property

    ' Builds the image from the form, as saving or writing to the modem does.
    Public Function Image() As Byte()
        CallMember("refresh_config")
        Return CType(Config.Clone(), Byte())
    End Function

    ' Puts an image into Config and shows it, as opening a file does after the check.
    Public Sub Show(ByVal image As Byte())
        SetMember("Config", image.Clone())
        CallMember("show_config")
    End Sub

    ' The value of record key in the image, (data1, data2), or Nothing.
    Public Shared Function Record(ByVal image As Byte(), ByVal key As Integer) As Integer()
        For adr As Integer = 4100 To 8188 Step 4
            If image(adr + 2) + 256 * image(adr + 3) = key Then Return {image(adr + 1), image(adr)}
        Next
        Return Nothing
    End Function

    ' Clicks as the user does, also on a control of a page that is not shown.
    Public Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Shared Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Not condition() And Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim visible As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(open) open.Visible).ToList()
        ' A question of the file dialog itself, whether to replace a file, is answered but not kept.
        Dim dialogOpen As Boolean = visible.Any(Function(open) open.GetType().Name = "DialogForm")
        For Each open As Form In visible
            If open.GetType().Name = "MessageBoxForm" Then
                If Not dialogOpen Then Shown.Add(CStr(open.GetType().GetField("msgbox_text", Hidden).GetValue(open)))
                open.DialogResult = DialogResult.OK
                Return
            End If
        Next
        For Each open As Form In visible
            If open.GetType().Name = "DialogForm" Then
                Dim dialog As Object = open.GetType().GetField("owner", Hidden).GetValue(open)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = FileToAnswer
                ' Clicked after this tick, so that a question it raises is answered by the next.
                open.BeginInvoke(New MethodInvoker(AddressOf CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick))
            End If
        Next
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        answerTimer.Stop()
        Form.Close()
        Form.Dispose()
        Pump(50)
    End Sub
End Class
