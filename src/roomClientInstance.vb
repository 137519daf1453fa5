''' <summary>
''' The client's side of the room link: names its objects and sends commands to the server.
''' </summary>
Public Class roomClientInstance
    Private objectCounter As Integer = 0

    Public Function generateObjectname() As String
        objectCounter += 1
        Return "clientObject" & objectCounter
    End Function

    Public Sub easyCommand(messageType As ersMessageTypes, value As String, localOnly As Boolean)
    End Sub
End Class
