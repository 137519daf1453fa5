' Stand-in for the outside library SimpleTCP (not served by any registry here): only the members Brisazo calls.
' A TCP client and server on System.Net.Sockets. Each read hands on the bytes that arrived as one Message;
' events are raised on background threads.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Global.SimpleTCP

    ''' <summary>The bytes of one read from a connection.</summary>
    Public Class Message
        Private ReadOnly encoder As Encoding

        Public ReadOnly Property Data As Byte()

        Public Sub New(data As Byte(), encoder As Encoding)
            Me.Data = data
            Me.encoder = encoder
        End Sub

        ''' <summary>Data decoded with the StringEncoder of the receiving side.</summary>
        Public ReadOnly Property MessageString As String
            Get
                Return encoder.GetString(Data)
            End Get
        End Property
    End Class

    ''' <summary>Reads one connection until it closes, raising onData for every read.</summary>
    Friend Module ConnectionReader
        Friend Sub StartReading(client As TcpClient, onData As Action(Of Byte()), onClosed As Action)
            Dim reader As New Thread(
                Sub()
                    Dim buffer(8191) As Byte
                    Try
                        Dim stream As NetworkStream = client.GetStream()
                        Do
                            Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
                            If count <= 0 Then Exit Do
                            Dim data(count - 1) As Byte
                            Array.Copy(buffer, data, count)
                            onData(data)
                        Loop
                    Catch ex As Exception
                        ' A closed or broken connection ends the reading.
                    End Try
                    client.Close()
                    If onClosed IsNot Nothing Then onClosed()
                End Sub)
            reader.IsBackground = True
            reader.Start()
        End Sub
    End Module

    Public Class SimpleTcpClient
        Public Property StringEncoder As Encoding = Encoding.UTF8
        ''' <summary>The current connection; Nothing before the first Connect.</summary>
        Public ReadOnly Property TcpClient As TcpClient

        Public Event DataReceived As EventHandler(Of Message)

        ''' <summary>Opens a new connection (dropping any previous one) and starts reading from it.</summary>
        Public Function Connect(hostNameOrIpAddress As String, port As Integer) As SimpleTcpClient
            If _TcpClient IsNot Nothing Then _TcpClient.Close()
            Dim client As New TcpClient()
            client.Connect(hostNameOrIpAddress, port)
            _TcpClient = client
            ConnectionReader.StartReading(client, Sub(data) RaiseEvent DataReceived(Me, New Message(data, StringEncoder)), Nothing)
            Return Me
        End Function

        ''' <summary>Sends the text encoded with StringEncoder.</summary>
        Public Sub Write(data As String)
            If _TcpClient Is Nothing Then Throw New InvalidOperationException("Not connected.")
            Dim bytes As Byte() = StringEncoder.GetBytes(data)
            _TcpClient.GetStream().Write(bytes, 0, bytes.Length)
        End Sub
    End Class

    Public Class SimpleTcpServer
        Private listener As TcpListener
        Private ReadOnly clients As New List(Of TcpClient)

        Public Property StringEncoder As Encoding = Encoding.UTF8

        Public Event DataReceived As EventHandler(Of Message)
        Public Event ClientConnected As EventHandler(Of TcpClient)

        ''' <summary>Listens on every local address and accepts clients on a background thread.</summary>
        Public Function Start(port As Integer) As SimpleTcpServer
            listener = New TcpListener(IPAddress.Any, port)
            listener.Start()
            Dim acceptor As New Thread(AddressOf AcceptClients)
            acceptor.IsBackground = True
            acceptor.Start(listener)
            Return Me
        End Function

        Private Sub AcceptClients(state As Object)
            Dim ownListener As TcpListener = CType(state, TcpListener)
            Try
                Do
                    Dim client As TcpClient = ownListener.AcceptTcpClient()
                    SyncLock clients
                        clients.Add(client)
                    End SyncLock
                    RaiseEvent ClientConnected(Me, client)
                    ConnectionReader.StartReading(client,
                        Sub(data) RaiseEvent DataReceived(Me, New Message(data, StringEncoder)),
                        Sub()
                            SyncLock clients
                                clients.Remove(client)
                            End SyncLock
                        End Sub)
                Loop
            Catch ex As SocketException
                ' The listener was stopped.
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public ReadOnly Property ConnectedClientsCount As Integer
            Get
                SyncLock clients
                    Return clients.Count
                End SyncLock
            End Get
        End Property

        ''' <summary>The remote addresses of the connected clients.</summary>
        Public Function GetConnectedClientIPs() As IEnumerable(Of IPAddress)
            SyncLock clients
                Return clients.Select(Function(c) CType(c.Client.RemoteEndPoint, IPEndPoint).Address).ToList()
            End SyncLock
        End Function

        ''' <summary>Sends the text, encoded with StringEncoder, to every connected client.</summary>
        Public Sub Broadcast(data As String)
            Dim bytes As Byte() = StringEncoder.GetBytes(data)
            Dim targets As List(Of TcpClient)
            SyncLock clients
                targets = clients.ToList()
            End SyncLock
            For Each client As TcpClient In targets
                Try
                    client.GetStream().Write(bytes, 0, bytes.Length)
                Catch ex As Exception
                    ' A client that went away is dropped by its reader.
                End Try
            Next
        End Sub
    End Class

End Namespace
