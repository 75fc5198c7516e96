Imports System.Net.Sockets
Imports System.IO
Public Class ConnectedClient
    Private mClient As TcpClient
    Private mTCP_client_mode As Boolean
    Private mIMEI As String
    Private mParentForm As Form_main
    Private readThread As System.Threading.Thread
    Private Const MESSAGE_DELIMITER As Char = ControlChars.Lf


    Public Sub New(ByVal client As TcpClient, ByVal parentForm As Form_main, ByVal TCP_client_mode As Boolean, ByVal handler As dataReceivedEventHandler)
        mParentForm = parentForm
        mClient = client
        mTCP_client_mode = TCP_client_mode
        'Setup the read thread.
        readThread = New System.Threading.Thread(AddressOf doRead)
        readThread.IsBackground = True
        'start the thread once the handler is attached, so no message or removal is raised unheard.
        AddHandler dataReceived, handler
        readThread.Start()
    End Sub

    Property imei() As String
        Get
            Return mIMEI
        End Get
        Set(ByVal value As String)
            mIMEI = value
        End Set
    End Property

    'Read thread method.
    Private Sub doRead()
        Try
            Dim InStream As Byte()
            Dim DataLength As Integer = Nothing
            InStream = New Byte(512) {}
            Dim SB As New System.Text.StringBuilder
            Dim endOfStream As Boolean = False
            Dim utf8Decoder As System.Text.Decoder = System.Text.Encoding.UTF8.GetDecoder()
            Do
                'this is blocking so the current
                'thread can handle all the network connection
                'allowing other threads to accept new connections.
                'timeout after 12 minutes.
                mClient.ReceiveTimeout = 12 * 60 * 1000
                Try
                    DataLength = mClient.GetStream.Read(InStream, 0, 512)
                Catch ex As Exception
                    endOfStream = True
                End Try
                If DataLength > 0 And endOfStream = False Then
                    Dim tempChars As Char() = New Char(utf8Decoder.GetCharCount(InStream, 0, DataLength)) {}
                    Dim charCount As Integer = utf8Decoder.GetChars(InStream, 0, DataLength, tempChars, 0)
                    Dim tempString As String = New String(tempChars, 0, charCount)
                    If tempString.IndexOf(MESSAGE_DELIMITER) > -1 Then
                        'Final part of message.
                        Dim lines As String()
                        lines = tempString.Split(MESSAGE_DELIMITER)
                        SB.Append(lines(0))
                        'Send data.
                        RaiseEvent dataReceived(Me, SB.ToString, False, imei)


                        'Clear buffer and add the last partial line from the message.
                        SB = New System.Text.StringBuilder
                        If lines.Length = 2 Then
                            SB.Append(lines(1))
                        Else
                            For i As Integer = 1 To lines.GetUpperBound(0) - 1
                                RaiseEvent dataReceived(Me, lines(i), False, imei)
                            Next
                            SB.Append(lines(lines.GetUpperBound(0)))
                        End If
                    Else
                        'Still getting part of a message so append it.
                        SB.Append(tempString)
                    End If
                Else
                    'Connection has been closed so exit.
                    endOfStream = True

                End If
            Loop Until endOfStream = True
            'Close socket.
            Me.CloseSocket()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub CloseSocket()
        'This connection is dead so tell the listener to remove the client.
        Try
            RaiseEvent dataReceived(Me, "", True, imei)
            mClient.Close()
        Catch ex As Exception

        End Try
    End Sub


    Public Sub SendMessage(ByVal msg As String)
        'A failed send is thrown to the caller, which tells the user.
        SyncLock mClient.GetStream
            'Lock the stream then write to it.
            Dim writer As New StreamWriter(mClient.GetStream)
            writer.Write(msg)
            writer.Flush()
        End SyncLock
    End Sub

    Public Event dataReceived(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)

End Class
