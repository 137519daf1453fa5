' Wraps the SimpleTCP library in a client class and a server class that exchange UTF-16 text
' frames, each ending with the "_NEXT_ERSCOMMAND_" marker. Each class keeps a shared instance
' created on first access, with its address and port taken from the room settings. Both classes
' raise OnReceive once for each frame they split out of incoming data. The client checks its
' connection before every write, and of its send methods only sendExternalControllerCommand asks
' tryConnect to reconnect. The server starts listening in its constructor, broadcasts every send
' to its connected clients, and logs send failures instead of throwing them.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class simpleTcpConnectorClient
    Public ExternalControllerID As Integer
    Private myPort As Integer
    Public myTargetIP As String = ""
    Private myClient As SimpleTCP.SimpleTcpClient

    Private Shared _Current As simpleTcpConnectorClient

    ''' <summary>
    ''' Built once and cached, so later changes to the room settings do not affect it. It targets
    ''' this machine's local IP unless startup is in client mode and a non-blank server IP is
    ''' configured. The port always comes from ServerBroadcastPort.
    ''' </summary>
    Public Shared ReadOnly Property Current() As simpleTcpConnectorClient
        Get
            If _Current Is Nothing Then
                Dim sIP As String = networkUtils.getLocalIP.ToString
                Select Case startupParametersSingleton.Current.StartupType
                    Case StartupTypes.Client
                        If Not localRoomSingleton.Current.ServerIPAddress.Trim = "" Then
                            sIP = localRoomSingleton.Current.ServerIPAddress.Trim
                        End If
                End Select
                _Current = New simpleTcpConnectorClient(sIP, localRoomSingleton.Current.ServerBroadcastPort)
            End If
            Return _Current
        End Get
    End Property


    ''' <summary>
    ''' Does not connect; the first connection happens in tryConnect. The Unicode encoder matches
    ''' the one the server sets, so strings written here decode correctly on the other side.
    ''' </summary>
    Public Sub New(sTargetIP As String, iPort As Integer)
        myPort = iPort
        myTargetIP = sTargetIP
        myClient = New SimpleTCP.SimpleTcpClient
        myClient.StringEncoder = Encoding.Unicode
        AddHandler myClient.DataReceived, AddressOf messageReceived
    End Sub

    ''' <summary>
    ''' Returns False without any connect attempt when the link is already down, because
    ''' sendSimpleCommand calls tryConnect(False).
    ''' </summary>
    Public Function ping() As Boolean
        Return sendSimpleCommand("PING")
    End Function

    ''' <summary>
    ''' First reports the state of the existing TcpClient. Only when that is not connected and
    ''' reconnect is True does it call Connect once. A thrown exception has its message appended to
    ''' failedReason, is logged, and leaves isConnected False.
    ''' </summary>
    Public Function tryConnect(reconnect As Boolean) As connectResult
        Dim result As New connectResult With {.isConnected = False}
        If myClient IsNot Nothing Then
            If myClient.TcpClient IsNot Nothing Then result.isConnected = myClient.TcpClient.Connected
        End If

        If Not result.isConnected Then
            result.failedReason = String.Format("Could not connect to server (IP: {0}, port: {1})", myTargetIP, myPort)
            If reconnect Then
                Try
                    myClient.Connect(myTargetIP, myPort)
                    If myClient.TcpClient.Connected Then
                        result.isConnected = True
                    End If
                Catch ex As Exception
                    result.failedReason = result.failedReason & vbNewLine & vbNewLine & ex.Message
                    logUtils.Current.log(result.failedReason, False)
                End Try
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' sends an brisazo messsage
    ''' </summary>
    ''' <param name="c"></param>
    ''' <returns></returns>
    Public Function sendCommand(c As ersCommand) As Boolean
        ' No reconnect is attempted here, and a disconnected client returns False without logging
        ' anything.
        If Not tryConnect(False).isConnected Then Return False

        Try

            Dim sendValue As String = ""
            sendValue = ersCommand.serializeErsCommandToString(c)
            ' The marker lets the receiver split frames that arrive joined together in a single
            ' read.
            myClient.Write(sendValue & "_NEXT_ERSCOMMAND_")
            ' Uses And, not AndAlso, so every operand is evaluated. When extensive logging is on,
            ' a line such as "sequence > SENT > type, value" is written for non-blank, known-type
            ' commands.
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" And Not c.MessageType = ersMessageTypes.umtUnknown Then logUtils.Current.log(String.Format("{0} > SENT > {1}, {2}", c.transferSequence, c.MessageType, c.Value), False)
            Return True

        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' sends a message without argument
    ''' </summary>
    ''' <param name="sendValue"></param>
    ''' <returns></returns>
    Public Function sendSimpleCommand(sendValue As String) As Boolean
        If Not tryConnect(False).isConnected Then Return False

        Try
            myClient.Write(sendValue & "_NEXT_ERSCOMMAND_")
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then logUtils.Current.log(String.Format("? > SENT > {0}", sendValue.Trim), False)
            Return True

        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending plain simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' sends a message without argument
    ''' </summary>
    ''' <param name="sendValue"></param>
    ''' <returns></returns>
    Public Function sendExternalControllerCommand(sendValue As String) As Boolean
        ' Unlike the other client sends, this passes True, so a dropped connection gets one
        ' Connect attempt before the write.
        If Not tryConnect(True).isConnected Then Return False

        Try
            myClient.Write(sendValue & "_NEXT_ERSCOMMAND_")
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then logUtils.Current.log(String.Format("? > SENT > {0}", sendValue.Trim), False)
            Return True

        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending plain simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
            Return False
        End Try
    End Function


    Private Sub messageReceived(ByVal sender As Object, ByVal e As SimpleTCP.Message)
        Try
            ' Uses two split strategies. When the payload holds no "|", each marker is replaced by
            ' "|" and the payload is split on that character. Otherwise it splits on the whole
            ' marker so that pipes inside frames survive. For example,
            ' "A_NEXT_ERSCOMMAND_B_NEXT_ERSCOMMAND_" yields "A", "B" and a trailing empty piece,
            ' which is skipped.
            If e.MessageString.Contains("_NEXT_ERSCOMMAND_") Then
                Dim sSeparator As String = "|"
                If Not e.MessageString.Contains(sSeparator) Then
                    Dim sMessages() As String = e.MessageString.Replace("_NEXT_ERSCOMMAND_", sSeparator).Split(CChar(sSeparator))
                    For Each s As String In sMessages
                        If Not s = "" Then
                            RaiseEvent OnReceive(Me, New BaseMessageEventArgs(s, s))
                        End If
                    Next
                Else
                    Dim sMessages() As String = e.MessageString.Split({"_NEXT_ERSCOMMAND_"}, StringSplitOptions.None)
                    For Each s As String In sMessages
                        If Not s = "" Then
                            RaiseEvent OnReceive(Me, New BaseMessageEventArgs(s, s))
                        End If
                    Next
                End If

            Else
                ' Data without a marker is raised whole as one message.
                RaiseEvent OnReceive(Me, New BaseMessageEventArgs(e.MessageString, e.MessageString))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handlers run synchronously inside messageReceived's Try, so an exception a handler throws is
    ''' caught there and discarded. Each frame's text is passed as both arguments of
    ''' BaseMessageEventArgs.
    ''' </summary>
    Public Event OnReceive As BaseMessageEventHandler
End Class

Public Class simpletcpConnectorServer
    Public ExternalControllerID As Integer
    Private port As Integer

    Private myServer As SimpleTCP.SimpleTcpServer
    ''' <summary>
    ''' Starts at 0 for each instance, so the first stamped command carries 1.
    ''' </summary>
    Private MessageSequenceCounter As Long

    Private Shared _Current As simpletcpConnectorServer

    ''' <summary>
    ''' Because the constructor starts listening, the first access opens the port. If construction
    ''' throws, _Current stays Nothing and the next access tries again.
    ''' </summary>
    Public Shared ReadOnly Property Current() As simpletcpConnectorServer
        Get
            If _Current Is Nothing Then
                _Current = New simpletcpConnectorServer(localRoomSingleton.Current.ServerBroadcastPort)
            End If
            Return _Current
        End Get
    End Property

    Public Sub New(iPort As Integer)
        port = iPort
        myServer = New SimpleTCP.SimpleTcpServer
        myServer.StringEncoder = Encoding.Unicode
        AddHandler myServer.DataReceived, AddressOf messageReceived
        AddHandler myServer.ClientConnected, AddressOf clientConnected
        ' Listening begins before any caller can subscribe to OnReceive or OnClientConnect.
        myServer.Start(iPort)
    End Sub

    Public Function NumberOfClientsConnected() As Integer
        Dim iResult As Integer = 0
        ' Reports 0 when no server object exists.
        If myServer IsNot Nothing Then iResult = myServer.ConnectedClientsCount
        Return iResult
    End Function

    Public Function getFirstListeningClientIP() As String
        For Each adr As IPAddress In myServer.GetConnectedClientIPs
            If adr.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                Dim sIP As String = adr.ToString

                If sIP <> networkUtils.getLocalIP.ToString And sIP <> "127.0.0.1" Then
                    Return sIP
                End If
            End If
        Next

        Return networkUtils.getLocalIP.ToString
    End Function

    ''' <summary>
    ''' Increments before returning and uses no locking.
    ''' </summary>
    Private Function increaseMessageSequenceCounter() As Long
        MessageSequenceCounter += 1
        Return MessageSequenceCounter
    End Function

    ''' <summary>
    ''' sends an brisazo messsage
    ''' </summary>
    ''' <param name="c"></param>
    Public Sub sendCommand(c As ersCommand)
        Try
            Dim sendValue As String = ""
            ' Or evaluates both comparisons. Only in server or editor mode is a new sequence
            ' number stamped; otherwise the command keeps the transferSequence it already had.
            If startupParametersSingleton.Current.StartupType = StartupTypes.Server Or startupParametersSingleton.Current.StartupType = StartupTypes.Editor Then c.transferSequence = increaseMessageSequenceCounter()

            sendValue = ersCommand.serializeErsCommandToString(c)
            ' One serialized frame plus the marker goes to every connected client.
            myServer.Broadcast(sendValue & "_NEXT_ERSCOMMAND_")
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" And Not c.MessageType = ersMessageTypes.umtUnknown Then logUtils.Current.log(String.Format("{0} > SENT > {1}, {2}", c.transferSequence, c.MessageType, c.Value), False)

        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' sends a message without argument
    ''' </summary>
    ''' <param name="sendValue"></param>
    Public Sub sendSimpleCommand(sendValue As String)
        Try
            myServer.Broadcast(sendValue & "_NEXT_ERSCOMMAND_")
            ' Logs "?" in place of a sequence number because plain strings carry none.
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then logUtils.Current.log(String.Format("? > SENT > {0}", sendValue.Trim), False)

        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending plain simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' broadcasts an external controller message without argument
    ''' </summary>
    ''' <param name="sendValue"></param>
    Public Sub sendExternalControllerCommand(sendValue As String)
        Try
            myServer.Broadcast(sendValue & "_NEXT_ERSCOMMAND_")
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then logUtils.Current.log(String.Format("? > SENT > {0}", sendValue.Trim), False)

        Catch ex As Exception
            ' Same framing as sendSimpleCommand; only the logged error text differs.
            logUtils.Current.log(String.Format("Error sending externalController simpleTCP message on port {0}", localRoomSingleton.Current.ServerBroadcastPort) & vbNewLine & "Error: " & ex.Message, False)
        End Try
    End Sub

    Private Sub messageReceived(ByVal sender As Object, ByVal e As SimpleTCP.Message)
        Try
            ' Marker-framed data is split on the full marker, and empty pieces such as the
            ' trailing one are skipped.
            If e.MessageString.Contains("_NEXT_ERSCOMMAND_") Then
                Dim sMessages() As String = e.MessageString.Split({"_NEXT_ERSCOMMAND_"}, StringSplitOptions.None)
                For Each s As String In sMessages
                    If Not s = "" Then
                        RaiseEvent OnReceive(Me, New BaseMessageEventArgs(s, s))
                    End If
                Next
            Else
                Try
                    ' Data without a marker is decoded from the raw bytes as ASCII, not with the
                    ' Unicode encoder, and then split on every underscore. Empty pieces are not
                    ' filtered here, so "A__B" raises "A", an empty string, and "B".
                    Dim sData As String = System.Text.Encoding.ASCII.GetString(e.Data)
                    Dim sMessages() As String = sData.Split("_"c)
                    For Each s As String In sMessages
                        RaiseEvent OnReceive(Me, New BaseMessageEventArgs(s, s))
                    Next
                Catch ex As Exception
                    logUtils.Current.log(ex.Message, False)
                End Try
            End If
        Catch ex As Exception
            logUtils.Current.log(String.Format("Error receiving TCP message on port {0}", port) & vbNewLine & "Error: " & ex.Message, False)
        End Try
    End Sub

    Public Sub sendFile()

    End Sub

    ''' <summary>
    ''' Fires OnClientConnect with Nothing as its arguments. The parameterless signature binds to
    ''' ClientConnected through Visual Basic's relaxed delegate conversion.
    ''' </summary>
    Private Sub clientConnected()
        RaiseEvent OnClientConnect(Me, Nothing)
    End Sub

    Public Event OnReceive As BaseMessageEventHandler
    Public Event OnClientConnect As BaseMessageEventHandler
End Class
