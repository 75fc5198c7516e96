''' <summary>
''' The serial link to the modem. The port is read on a background thread of its own, because
''' Mono never raises SerialPort.DataReceived. Each chunk read is handed on through DataReceived
''' on the thread that made the COM_port (the window's), one at a time and in order.
''' </summary>
Public Class COM_port
    Private mPort As IO.Ports.SerialPort
    Private readThread As System.Threading.Thread
    Private closing As Boolean
    Private ReadOnly owner As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current

    Public Event DataReceived(ByVal RXBuffer As Byte(), ByVal len As Integer)

    Public Sub New(ByVal portName As String)
        mPort = New IO.Ports.SerialPort(portName)
        ' A short timeout lets the read thread see Close without blocking it.
        mPort.ReadTimeout = 100
    End Sub

    Public Sub Open()
        mPort.Open()
        readThread = New System.Threading.Thread(AddressOf doRead)
        readThread.IsBackground = True
        readThread.Start()
    End Sub

    Public Sub Close()
        ' Does not wait for the read thread: it may be inside a DataReceived handler that is
        ' waiting for the caller's thread.
        closing = True
        mPort.Close()
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return mPort.IsOpen
        End Get
    End Property

    Public Sub SendCommand(ByVal command As String)
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(command)
        mPort.Write(data, 0, data.Length)
    End Sub

    Public Sub SendData(ByVal data As Byte())
        mPort.Write(data, 0, data.Length)
    End Sub

    'Read thread method.
    Private Sub doRead()
        Dim RXBuffer As Byte() = New Byte(8192) {}
        Dim len As Integer
        Do Until closing
            Try
                len = mPort.Read(RXBuffer, 0, RXBuffer.Length)
            Catch ex As TimeoutException
                len = 0
            Catch ex As Exception
                Exit Do
            End Try
            If len > 0 And Not closing Then
                owner.Send(Sub() RaiseEvent DataReceived(RXBuffer, len), Nothing)
            End If
        Loop
    End Sub
End Class
