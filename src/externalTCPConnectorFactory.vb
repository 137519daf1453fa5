''' <summary>
''' Builds one connector for each enabled external controller, keeping the connectors in two shared
''' lists. Controllers of type TCPServer or TCP get a listening server connector on their port.
''' Controllers of type TCPClient get a client connector aimed at their server address.
''' InitializeConnections must run before the lookup and count functions, because both lists stay
''' Nothing until it does. Lookups find a connector through the controller ID that is copied onto it
''' when it is created.
''' </summary>
Public Class externalTCPConnectorFactory

    Public Shared externalConnectionsServer As List(Of simpletcpConnectorServer)
    Public Shared externalConnectionsClient As List(Of simpleTcpConnectorClient)

    Public Shared Sub InitializeConnections()
        externalConnectionsServer = New List(Of simpletcpConnectorServer)
        'Create TCP Server connections
        For Each extController As externalController In localRoomSingleton.Current.EnabledExternalControllers
            ' Plain TCP controllers are treated as servers, the same as TCPServer ones.
            If extController.ExternalControllerConnectionType = ExternalControllerConnectionType.TCPServer Or extController.ExternalControllerConnectionType = ExternalControllerConnectionType.TCP Then
                Dim sc As New simpletcpConnectorServer(extController.ExternalControllerConnectionPort)
                sc.ExternalControllerID = extController.ID
                externalConnectionsServer.Add(sc)
            End If
        Next


        'Create TCP Client connections
        externalConnectionsClient = New List(Of simpleTcpConnectorClient)
        For Each extController As externalController In localRoomSingleton.Current.EnabledExternalControllers
            If extController.ExternalControllerConnectionType = ExternalControllerConnectionType.TCPClient Then
                Dim sIp As String = extController.ServerIP
                ' When ServerIP is empty, the client connects to this machine's own local address.
                If sIp = "" Then 'No IP specified, use local IP instead
                    sIp = networkUtils.getLocalIP().ToString.Trim
                End If
                Dim sc As New simpleTcpConnectorClient(sIp, extController.ExternalControllerConnectionPort)
                sc.ExternalControllerID = extController.ID
                externalConnectionsClient.Add(sc)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first connector whose ID matches, so a duplicated ID always resolves to the
    ''' earliest one; with no match it returns Nothing.
    ''' </summary>
    Public Shared Function getConnectionServerByID(ByVal ID As Integer) As simpletcpConnectorServer
        For Each connector As simpletcpConnectorServer In externalConnectionsServer
            If connector.ExternalControllerID = ID Then
                Return connector
            End If
        Next


        Return Nothing
    End Function

    Public Shared Function getConnectionClientByID(ByVal ID As Integer) As simpleTcpConnectorClient
        For Each connector As simpleTcpConnectorClient In externalConnectionsClient
            If connector.ExternalControllerID = ID Then
                Return connector
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Servers add their live client counts, while each client connector adds one whether or not it
    ''' is connected. For example, servers with 3 and 0 clients plus one client connector give 4.
    ''' </summary>
    Public Shared Function GetActiveConnectionCount() As Integer
        Dim tmp As Integer = 0
        For Each connector As simpletcpConnectorServer In externalConnectionsServer
            tmp = tmp + connector.NumberOfClientsConnected
        Next


        For Each connector As simpleTcpConnectorClient In externalConnectionsClient
            tmp = tmp + 1
        Next

        Return tmp
    End Function

End Class
