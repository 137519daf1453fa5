Public Class mainConnector
    Private Shared _Current As mainConnector
    Public Shared ReadOnly Property Current() As mainConnector
        Get
            If _Current Is Nothing Then
                _Current = New mainConnector
            End If
            Return _Current
        End Get
    End Property

    Dim ersCommands As New List(Of ersCommand)
    Dim MessageSequenceCounter As Long = 0

    Dim sendTimer As New Timer With {.Interval = localRoomSingleton.Current.ServerSendTimerInterval}

    Public Sub New()
        AddHandler sendTimer.Tick, AddressOf sendTimer_Tick
        sendTimer.Enabled = True
    End Sub

    Public Sub sendCommand(ByVal roomID As String, ByVal messageType As ersMessageTypes, Optional ByVal value As String = "")

        Dim newCommand As New ersCommand(roomID, messageType, value, localRoomSingleton.Current.GUID)
        If startupParametersSingleton.Current.StartupType = StartupTypes.Server Or startupParametersSingleton.Current.StartupType = StartupTypes.Editor Then
            newCommand.transferSequence = increaseMessageSequenceCounter()
        End If

        ersCommands.Add(newCommand)
    End Sub


    Private Sub sendTimer_Tick(sender As Object, e As EventArgs)


        Try
            If ersCommands.Count > 0 Then

                Dim myCommand As ersCommand = ersCommands(0)
                ersCommands.RemoveAt(0)

                If Not myCommand Is Nothing Then
                    Select Case localRoomSingleton.Current.ConnectionType
                        Case ConnectionTypes.UDP
                            'sendUDP directly
                            UdpConnector.Current.sendCommand(myCommand)
                        Case ConnectionTypes.TCP
                            'sendTCP through server or as client
                            Select Case startupParametersSingleton.Current.StartupType
                                Case StartupTypes.Client
                                    simpleTcpConnectorClient.Current.sendCommand(myCommand)
                                Case StartupTypes.Server, StartupTypes.Editor
                                    simpletcpConnectorServer.Current.sendCommand(myCommand)
                                Case Else

                            End Select

                    End Select

                End If
            End If
        Catch ex As Exception
            logUtils.Current.log(ex.Message, False)
        End Try
    End Sub

    Private Function increaseMessageSequenceCounter() As Long
        MessageSequenceCounter += 1
        Return MessageSequenceCounter
    End Function
End Class
