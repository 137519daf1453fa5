''' <summary>
''' The game master's screen: runs the room of the slot and its scripts.
''' </summary>
Public Class formServer
    Inherits Form

    Private isDebug As Boolean

    Public Sub New(debug As Boolean)
        isDebug = debug
    End Sub
End Class
