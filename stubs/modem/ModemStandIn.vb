''' <summary>
''' Stand-in modem: a plain replacement for the GSM/GPRS modem, so that the configurator can be
''' run and tested without the device. It sits on the far end of a serial pseudo-terminal pair
''' (made with socat) and answers the one-letter commands as the configurator expects:
''' R -> HW:model, I -> IMEI:digits, h -> SW:version, U -> the settings image, C + image -> Ok
''' (kept in the settings file) or No (checksum wrong), d -> a stream of text lines with a state
''' report about once a second, e -> the stream stops, no reply.
''' Usage: ModemStandIn.exe LINK SETTINGS.p_c MODEL IMEI SW GSM_LEVEL
''' </summary>
Module ModemStandIn
    ' 8192 bytes of settings and their XOR at 8192.
    Private Const ImageLength As Integer = 8193

    Private output As FileStream
    Private ReadOnly writeLock As New Object
    Private streaming As Boolean
    Private settingsFile, model, imei, sw As String
    Private gsmLevel As Integer

    Function Main(ByVal args As String()) As Integer
        If args.Length < 6 Then
            Console.Error.WriteLine("usage: ModemStandIn.exe LINK SETTINGS.p_c MODEL IMEI SW GSM_LEVEL")
            Return 2
        End If
        settingsFile = args(1)
        model = args(2)
        imei = args(3)
        sw = args(4)
        gsmLevel = CInt(args(5))
        Dim input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        output = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim streamer As New Thread(AddressOf StreamLines)
        streamer.IsBackground = True
        streamer.Start()

        Dim buffer(ImageLength) As Byte
        ' Not Nothing while an image that follows "C" is coming in.
        Dim image As List(Of Byte) = Nothing
        Do
            Dim count As Integer = input.Read(buffer, 0, buffer.Length)
            If count <= 0 Then Return 0
            For i As Integer = 0 To count - 1
                If image IsNot Nothing Then
                    image.Add(buffer(i))
                    If image.Count = ImageLength Then
                        Store(image.ToArray())
                        image = Nothing
                    End If
                    Continue For
                End If
                Select Case Chr(buffer(i))
                    Case "R"c
                        Send("HW:" & model)
                    Case "I"c
                        Send("IMEI:" & imei)
                    Case "h"c
                        Send("SW:" & sw)
                    Case "d"c
                        streaming = True
                    Case "e"c
                        SyncLock writeLock
                            streaming = False
                        End SyncLock
                    Case "U"c
                        SyncLock writeLock
                            streaming = False
                            Dim settings As Byte() = File.ReadAllBytes(settingsFile)
                            output.Write(settings, 0, Math.Min(settings.Length, ImageLength))
                            output.Flush()
                        End SyncLock
                    Case "C"c
                        SyncLock writeLock
                            streaming = False
                        End SyncLock
                        image = New List(Of Byte)
                End Select
            Next
        Loop
    End Function

    ' Keeps an image whose XOR byte matches and answers Ok, else answers No.
    Private Sub Store(ByVal image As Byte())
        Dim crc As Byte = 0
        For i As Integer = 0 To ImageLength - 2
            crc = crc Xor image(i)
        Next
        If crc = image(ImageLength - 1) Then
            File.WriteAllBytes(settingsFile, image)
            Send("Ok")
        Else
            Send("No")
        End If
    End Sub

    ' One reply in one write, with nothing appended.
    Private Sub Send(ByVal text As String)
        SyncLock writeLock
            Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
            output.Write(data, 0, data.Length)
            output.Flush()
        End SyncLock
    End Sub

    ' While "d" is in force: a debug line and a state report in the {IMEI,...} form, each line
    ' in one write, about once a second.
    Private Sub StreamLines()
        Dim tick As Integer = 0
        Do
            Thread.Sleep(1000)
            SyncLock writeLock
                If streaming Then
                    tick = tick + 1
                    Dim fields As New List(Of String) From {imei, "1", "0000", "3C000000", "0000", gsmLevel.ToString("X2"), "8080808080808080", "0", "0FFF0FFF0FFF0FFF0FFF", sw, model}
                    While fields.Count < 37
                        fields.Add("0")
                    End While
                    For Each line As String In {"stand-in modem: tick " & tick, "{" & String.Join(",", fields) & "}"}
                        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(line & vbCrLf)
                        output.Write(data, 0, data.Length)
                        output.Flush()
                    Next
                End If
            End SyncLock
        Loop
    End Sub
End Module
