Public Class externalSerialConnectorFactory
    Public Shared externalConnections As List(Of externalSerialConnector)

    Public Shared Sub InitializeConnections()

        externalConnections = New List(Of externalSerialConnector)
        For Each c In localRoomSingleton.Current.EnabledExternalControllers

            If c.ExternalControllerConnectionType = ExternalControllerConnectionType.Serial Then
                Dim newConnection As New externalSerialConnector(c.ExternalControllerConnectionPort)
                newConnection.ExternalControllerID = c.ID
                externalConnections.Add(newConnection)
            End If

        Next
    End Sub

    Public Shared Function getConnectionByID(ByVal ID As Integer) As externalSerialConnector

        For Each c In externalConnections
            If c.ExternalControllerID = ID Then
                GetConnectionByID = c
                Exit Function
            End If

        Next
        GetConnectionByID = Nothing
    End Function

    Public Shared Function GetActiveConnectionCount() As Integer
        Dim myCounter = 0
        For Each c In externalConnections

            If c.isConnected Then
                myCounter += 1
            End If

        Next
        GetActiveConnectionCount = myCounter
    End Function

End Class
