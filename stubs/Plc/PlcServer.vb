' Stand-in for the controller: the link. Listens on 127.0.0.1, accepts any number of connections (one
' after another or at the same time, each on its own thread), cuts each byte stream into frames from STX
' to ETX and writes back the device's reply in one piece. The same stream handling serves the program's
' TCP link and its serial line (socat turns the serial pseudo-terminal into a TCP connection here).
' The server never closes a connection itself: the program, or socat, does.

Imports System.Net
Imports System.Net.Sockets

Public Class PlcServer
    Implements IDisposable

    Public Const DefaultPort As Integer = 2101
    ' A request is a few dozen characters; anything longer without an ETX is noise and is dropped.
    Private Const MaxFrameLength As Integer = 4096

    Private ReadOnly _sync As New Object
    Private ReadOnly _clients As New List(Of TcpClient)
    Private _listener As TcpListener
    Private _acceptThread As Thread
    Private _connectionCount As Integer

    Public Sub New()
        Me.New(New PlcDevice(New PlcMemory()))
    End Sub

    Public Sub New(device As PlcDevice)
        Me.Device = device
    End Sub

    ''' <summary>The frame logic (address filter, refusal byte, history, FrameAnswered event).</summary>
    Public ReadOnly Property Device As PlcDevice

    ''' <summary>The memory the device holds (DATA, EEPROM, Quad-Flash, clock, reset count).</summary>
    Public ReadOnly Property Memory As PlcMemory
        Get
            Return Device.Memory
        End Get
    End Property

    ''' <summary>The TCP port listened on (the real one when Start was given 0).</summary>
    Public ReadOnly Property Port As Integer

    Public ReadOnly Property IsRunning As Boolean
        Get
            SyncLock _sync
                Return _listener IsNot Nothing
            End SyncLock
        End Get
    End Property

    ''' <summary>Connections accepted since Start.</summary>
    Public ReadOnly Property ConnectionCount As Integer
        Get
            Return Interlocked.CompareExchange(_connectionCount, 0, 0)
        End Get
    End Property

    ''' <summary>Where connections and exchanges are written; Nothing (default) writes nothing.</summary>
    Public Property Log As TextWriter

    ''' <summary>Starts listening on 127.0.0.1:port (0 picks a free port, see Port) and returns at once.</summary>
    Public Sub Start(Optional port As Integer = DefaultPort)
        SyncLock _sync
            If _listener IsNot Nothing Then Throw New InvalidOperationException("already started")
            Dim listener As New TcpListener(IPAddress.Loopback, port)
            listener.Start()
            _listener = listener
            _Port = CType(listener.LocalEndpoint, IPEndPoint).Port
            _connectionCount = 0
            _acceptThread = New Thread(AddressOf AcceptLoop) With {.IsBackground = True, .Name = "Plc accept"}
            _acceptThread.Start(listener)
        End SyncLock
        Write("listening on 127.0.0.1:" & Me.Port.ToString())
    End Sub

    ''' <summary>Stops listening and closes every open connection.</summary>
    Public Sub [Stop]()
        Dim listener As TcpListener
        Dim acceptThread As Thread
        Dim clients As TcpClient()
        SyncLock _sync
            listener = _listener
            acceptThread = _acceptThread
            _listener = Nothing
            _acceptThread = Nothing
            clients = _clients.ToArray()
            _clients.Clear()
        End SyncLock
        If listener Is Nothing Then Return
        listener.Stop()
        For Each client As TcpClient In clients
            Try
                client.Close()
            Catch ex As Exception
            End Try
        Next
        If acceptThread IsNot Nothing Then acceptThread.Join(2000)
        Write("stopped")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub

    Private Sub AcceptLoop(state As Object)
        Dim listener As TcpListener = DirectCast(state, TcpListener)
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Do ' listener stopped
            End Try
            SyncLock _sync
                If _listener IsNot listener Then
                    client.Close()
                    Exit Do
                End If
                _clients.Add(client)
            End SyncLock
            Dim number As Integer = Interlocked.Increment(_connectionCount)
            client.NoDelay = True
            Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True, .Name = "Plc connection " & number.ToString()}
            worker.Start(client)
        Loop
    End Sub

    Private Sub Serve(state As Object)
        Dim client As TcpClient = DirectCast(state, TcpClient)
        Dim who As String = "connection"
        Try
            who = "connection from " & client.Client.RemoteEndPoint.ToString()
        Catch ex As Exception
        End Try
        Write(who & " opened")
        Try
            Dim stream As NetworkStream = client.GetStream()
            Dim buffer(4095) As Byte
            Dim frame As New StringBuilder()
            Dim inFrame As Boolean = False
            Do
                Dim n As Integer = stream.Read(buffer, 0, buffer.Length)
                If n <= 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    Dim b As Byte = buffer(i)
                    If b = 2 Then
                        ' A new STX starts a new frame, dropping any unfinished one.
                        frame.Clear()
                        frame.Append(ChrW(2))
                        inFrame = True
                    ElseIf inFrame Then
                        frame.Append(ChrW(b))
                        If b = 3 Then
                            inFrame = False
                            Dim reply As String = Device.Answer(frame.ToString())
                            If reply IsNot Nothing Then
                                Dim bytes(reply.Length - 1) As Byte
                                For k As Integer = 0 To reply.Length - 1
                                    bytes(k) = CByte(AscW(reply(k)) And &HFF)
                                Next
                                stream.Write(bytes, 0, bytes.Length)
                            End If
                            Write(PlcDevice.Visible(frame.ToString()) & " -> " & If(reply Is Nothing, "(no reply)", PlcDevice.Visible(reply)))
                        ElseIf frame.Length > MaxFrameLength Then
                            inFrame = False
                        End If
                    End If
                Next
            Loop
        Catch ex As Exception
            ' Connection reset, or closed by Stop.
        Finally
            SyncLock _sync
                _clients.Remove(client)
            End SyncLock
            client.Close()
            Write(who & " closed")
        End Try
    End Sub

    Private Sub Write(message As String)
        Dim log As TextWriter = Me.Log
        If log Is Nothing Then Return
        Try
            SyncLock log
                log.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & message)
                log.Flush()
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

End Class
