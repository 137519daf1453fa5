''' <summary>
''' Result of a connection attempt, which defaults to not connected with an empty failure reason.
''' </summary>
Public Class connectResult
    Public isConnected As Boolean = False
    Public failedReason As String = ""
End Class
