''' <summary>
''' Connection settings for one external controller, defaulting to an enabled TCP server on port
''' 13801 with an empty server IP; clone makes a member-wise copy for separate editing.
''' </summary>
Public Class externalController
    Public Property ID As Integer = 0
    Public Property Description As String = "New microcontroller"
    Public Property ExternalControllerConnectionType As ExternalControllerConnectionType = ExternalControllerConnectionType.TCPServer
    Public Property ExternalControllerConnectionPort As Integer = 13801
    Public Property Enabled As Boolean = True
    Public Property ServerIP As String = ""

    Function clone() As externalController
        Return DirectCast(Me.MemberwiseClone(), externalController)
    End Function

End Class
