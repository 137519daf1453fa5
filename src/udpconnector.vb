' Broadcasts messages as UTF-16 (Encoding.Unicode) UDP datagrams to one port and listens on that
' same port, passing each datagram it receives to OnReceive subscribers. Sending uses an unbound
' UdpClient aimed at the broadcast address. Receiving uses a second UdpClient bound to every local
' address on the port. Receiving is a self-renewing chain: the constructor starts the first
' BeginReceive, and each callback starts the next one. Dispose closes both sockets, which ends the
' chain. A shared, lazily created instance takes its port from the room settings.
Imports System
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class UdpConnector
    Implements IDisposable

    Dim port As Integer

    'Client socket is for sending
    Dim myClient As UdpClient

    'Server socket is for receiving
    Dim myServer As UdpClient

    Dim sendEndpoint As IPEndPoint
    Dim receiveEndpoint As IPEndPoint

    'Initialisation per singleton pattern
    Private Shared _Current As UdpConnector
    ''' <summary>
    ''' Creation is not synchronized, and the port is read only on first access, so later changes to
    ''' ServerBroadcastPort do not affect an existing instance.
    ''' </summary>
    Public Shared ReadOnly Property Current() As UdpConnector
        Get
            If _Current Is Nothing Then
                _Current = New UdpConnector(localRoomSingleton.Current.ServerBroadcastPort)
            End If
            Return _Current
        End Get
    End Property

    Public Sub New(ByVal iPort As Integer)
        port = iPort

        sendEndpoint = New IPEndPoint(IPAddress.Broadcast, port)
        receiveEndpoint = New IPEndPoint(IPAddress.Any, port)

        'Open server
        myServer = New UdpClient
        ' ReuseAddress must be set before Bind, so other sockets can also bind this port.
        myServer.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        myServer.EnableBroadcast = True

        ' If binding or starting the receive fails, the socket is closed and the exception
        ' rethrown. The constructor then fails, _Current stays Nothing, and the next access to
        ' Current tries again.
        Try
            myServer.Client.Bind(receiveEndpoint)
            myServer.BeginReceive(AddressOf receiveCommand, Nothing)
        Catch
            myServer.Close()
            Throw
        End Try

        'Open client
        myClient = New UdpClient

    End Sub

    ''' <summary>
    ''' Serializes the command and sends it once, then sends it again ServerUdpMessagingRetries
    ''' times. For example, a setting of 2 sends 3 identical datagrams. Failures are logged, not
    ''' thrown to the caller.
    ''' </summary>
    Public Sub sendCommand(ByVal c As ersCommand)
        Try
            'Serialize message object
            Dim s As String = ""

            s = ersCommand.serializeErsCommandToString(c)

            'Convert message to byte array
            Dim sendBuffer As Byte() = System.Text.Encoding.Unicode.GetBytes(s)

            'Send message
            myClient.Send(sendBuffer, sendBuffer.Length, sendEndpoint)

            ' The non-short-circuit And evaluates all three conditions. Logging happens only for a
            ' non-blank payload whose type is not umtUnknown.
            If generalSettingsSingleton.Current.ExtensiveLogging And Not s.Trim = "" And c.MessageType <> ersMessageTypes.umtUnknown Then
                logUtils.Current.log($"{c.transferSequence} > SENT > {c.MessageType}, {c.Value}", False)
            End If

            'For non-Windows-sockets broadcast listeners
            If localRoomSingleton.Current.ServerUdpMessagingRetries > 0 Then
                For i = 1 To localRoomSingleton.Current.ServerUdpMessagingRetries
                    myClient.Send(sendBuffer, sendBuffer.Length, sendEndpoint)
                Next
            End If
        Catch ex As Exception
            logUtils.Current.log($"Error sending UDP message on port {localRoomSingleton.Current.ServerBroadcastPort}" + vbCrLf + "Error: " + ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike sendCommand, the repeated sends happen only when doBruteForce is True.
    ''' </summary>
    Public Sub sendSimpleCommand(ByVal sendValue As String, Optional doBruteForce As Boolean = False)
        Try
            'Convert message to byte array
            Dim sendBuffer As Byte() = System.Text.Encoding.Unicode.GetBytes(sendValue)

            'Send message
            myClient.Send(sendBuffer, sendBuffer.Length, sendEndpoint)

            ' Raw strings carry no transfer sequence, so "?" takes its place in the log line.
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then
                logUtils.Current.log($"? > SENT > {sendValue.Trim()}", False)
            End If

            'For non-Windows-sockets broadcast listeners
            If doBruteForce Then
                If localRoomSingleton.Current.ServerUdpMessagingRetries > 0 Then
                    For i = 1 To localRoomSingleton.Current.ServerUdpMessagingRetries
                        myClient.Send(sendBuffer, sendBuffer.Length, sendEndpoint)
                    Next
                End If
            End If
        Catch ex As Exception
            logUtils.Current.log($"Error sending simple UDP message on port {localRoomSingleton.Current.ServerBroadcastPort}" + vbCrLf + "Error: " + ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Completion callback for BeginReceive. It runs on a thread-pool thread, so OnReceive handlers
    ''' run there too.
    ''' </summary>
    Private Sub receiveCommand(ByVal ar As IAsyncResult)
        Dim receiveString As String = ""
        Dim receiveStringASCII As String = ""

        Try
            Dim receiveBytes As [Byte]()

            ' EndReceive overwrites this with the sender's address and port, but the value is not
            ' used afterwards.
            Dim receiveIpGroupEndpoint As New IPEndPoint(IPAddress.Any, 0)

            ' The next receive is queued before decoding and raising the event. If a handler
            ' throws, the error is logged but listening continues.
            receiveBytes = myServer.EndReceive(ar, receiveIpGroupEndpoint)

            'Set up next asynchronous receive
            myServer.BeginReceive(AddressOf receiveCommand, Nothing)

            'Receive bytes to string
            receiveString = System.Text.Encoding.Unicode.GetString(receiveBytes)
            ' The same bytes are decoded both as UTF-16 and as ASCII, so subscribers can read
            ' whichever encoding the sender used.
            receiveStringASCII = System.Text.Encoding.ASCII.GetString(receiveBytes)

            'Trigger event
            RaiseEvent OnReceive(Me, New BaseMessageEventArgs(receiveString, receiveStringASCII))
        Catch ex As ObjectDisposedException
            'Socket closed by Dispose; the receive loop ends here
        Catch ex As Exception
            ' Once disposed, errors from the closing socket are not logged.
            If Not disposedValue Then
                logUtils.Current.log($"Error receiving UDP message on port {port}" + vbCrLf + "Error: " + ex.Message, True)
            End If
        End Try
    End Sub

    Public Event OnReceive As BaseMessageEventHandler

#Region "IDisposable Support"
    ''' <summary>
    ''' Makes Dispose idempotent and lets receiveCommand tell a shutdown apart from a real failure.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If myServer IsNot Nothing Then myServer.Close()
                myServer = Nothing

                If myClient IsNot Nothing Then myClient.Close()
                myClient = Nothing
            End If
        End If
        ' Set even when disposing is False, so a later Dispose(True) will not close the sockets.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
