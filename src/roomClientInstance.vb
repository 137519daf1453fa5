''' <summary>
''' The client's side of the room link: names its objects, receives the room's commands and sends
''' commands to the server.
''' </summary>
Public Class roomClientInstance
    Private objectCounter As Integer = 0

    ' Commands already taken, by ersCommandGUID: UDP retries and reconnects may bring one twice.
    Private receivedGUIDs As New HashSet(Of String)
    ' Commands arrive on the link's own threads and are taken on the UI thread.
    Private Shared listLock As New Object
    Private isConnected As Boolean = False
    Private isUdp As Boolean = False
    Private connecting As Boolean = False
    Private WithEvents reconnectTimer As New Timer With {.Interval = 2000}

    Public Function generateObjectname() As String
        objectCounter += 1
        Return "clientObject" & objectCounter
    End Function

    ''' <summary>
    ''' Sends a command to the server, or with localOnly queues it for this client alone.
    ''' </summary>
    Public Sub easyCommand(messageType As ersMessageTypes, value As String, localOnly As Boolean)
        If localOnly Then
            queue(New ersCommand(localRoomSingleton.Current.Slot.ToString, messageType, value, localRoomSingleton.Current.GUID))
        Else
            mainConnector.Current.sendCommand(localRoomSingleton.Current.Slot.ToString, messageType, value)
        End If
    End Sub

    ''' <summary>
    ''' Opens the link the room's settings choose. A TCP link is tried again every two seconds while
    ''' the server is away; without a ServerIPAddress the server is looked for by UDP first.
    ''' </summary>
    Public Sub connect()
        isConnected = True
        isUdp = localRoomSingleton.Current.ConnectionType = ConnectionTypes.UDP
        If isUdp Then
            AddHandler UdpConnector.Current.OnReceive, AddressOf receive
        Else
            AddHandler simpleTcpConnectorClient.Current.OnReceive, AddressOf receive
            reconnect()
            reconnectTimer.Start()
        End If
    End Sub

    Public Sub disconnect()
        If Not isConnected Then Return
        isConnected = False
        reconnectTimer.Stop()
        If isUdp Then
            RemoveHandler UdpConnector.Current.OnReceive, AddressOf receive
        Else
            RemoveHandler simpleTcpConnectorClient.Current.OnReceive, AddressOf receive
        End If
    End Sub

    Private Sub reconnectTimer_Tick(sender As Object, e As EventArgs) Handles reconnectTimer.Tick
        reconnect()
    End Sub

    Private Sub reconnect()
        If connecting Then Return
        connecting = True
        ' A connect to an absent host can take long, so it runs off the UI thread.
        Task.Run(Sub()
                     Try
                         If Not simpleTcpConnectorClient.Current.tryConnect(False).isConnected Then
                             If localRoomSingleton.Current.ServerIPAddress.Trim = "" Then tcpUdpPoller.Current.pollIP()
                             simpleTcpConnectorClient.Current.tryConnect(True)
                         End If
                     Catch ex As Exception
                         logUtils.Current.log(ex.Message, False)
                     Finally
                         connecting = False
                     End Try
                 End Sub)
    End Sub

    ''' <summary>
    ''' Keeps the commands of this room only, each once.
    ''' </summary>
    Private Sub receive(sender As Object, e As BaseMessageEventArgs)
        Try
            Dim c As ersCommand = ersCommand.deserializeErsCommandFromString(e.Message)
            If c Is Nothing OrElse c.MessageType = ersMessageTypes.umtUnknown Then Return
            If c.roomGUID <> localRoomSingleton.Current.GUID Then Return
            queue(c)
        Catch ex As Exception
            logUtils.Current.log(ex.Message, False)
        End Try
    End Sub

    Private Sub queue(c As ersCommand)
        SyncLock listLock
            If c.ersCommandGUID <> "" AndAlso Not receivedGUIDs.Add(c.ersCommandGUID) Then Return
            ersCommandlistSingleton.Current.Add(c)
            ersCommandlistSingleton.SortList()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Takes the commands received so far, in the order ersCommandlistSingleton keeps.
    ''' </summary>
    Public Function takeCommands() As List(Of ersCommand)
        SyncLock listLock
            Dim result As New List(Of ersCommand)(ersCommandlistSingleton.Current)
            ersCommandlistSingleton.Current.Clear()
            Return result
        End SyncLock
    End Function
End Class
