''' <summary>
''' Holds one named integer value recorded for a room during a game.
''' </summary>
Public Class sessionValueLine
    Public Property gameID As String
    Public Property roomGUID As System.Guid
    Public Property roomName As String
    Public Property gameDate As DateTime
    Public Property roomResult As sessionRoomResult
    Public Property valueName As String
    Public Property value As Integer
End Class
