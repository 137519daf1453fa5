''' <summary>
''' The players' screen, and the editors' preview of a scene (radPreviewMode).
''' </summary>
Public Class formClient
    Inherits Form

    Public Property SceneBackground As String = ""
    Public Property PreviewSceneImage As String = ""
    Public Property previewSceneVideo As String = ""
    Public Property doSceneFont As Boolean = False
    Public Property SceneFont As localRoomLayoutLabelObject
    Public Property SceneHeaderObject As localRoomLayoutLabelObject
    Public Property SceneTimerObject As localRoomLayoutLabelObject
    Public Property SceneMessageObject As localRoomLayoutLabelObject
    Public Property SceneVideoObject As localRoomLayoutLabelObject
    Public Property FollowUpSubtimerObject As localRoomLayoutLabelObject
    Public Property SceneImageObject As localRoomLayoutLabelObject
    Public keepAspectRatio As Boolean = False
    Public rs As New Resizer
    Private previewMode As radPreviewMode

    Public Sub New(mode As radPreviewMode)
        previewMode = mode
    End Sub

    Public Sub startTimer()
    End Sub
End Class
