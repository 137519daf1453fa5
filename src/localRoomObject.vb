''' <summary>
''' Holds one room's saved settings (identity, display, networking, optional features and template)
''' and derives its folders from the slot number. CurrentRoomPath builds the slot folder and creates
''' it if needed, and CurrentRoomPathML nests a resource folder inside it. Hint edits go through
''' removeHintWithGUID, which finds the entry with GetRhWithGUID, removes it from this template and
''' saves the configuration. renameRoomHint reuses that removal and then adds the hint back.
''' </summary>
Public Class localRoomObject
    Public Property GUID As Guid
    Public Property Slot As Integer
    Public Property RoomName As String = "Untitled room"
    Public Property Image As String = ""
    ''' <summary>
    ''' Collection properties start as empty lists, so a newly built room never returns Nothing for
    ''' them.
    ''' </summary>
    Public Property SupportedLanguages As List(Of roomLanguage) = New List(Of roomLanguage)
    Public Property RoomTranslations As List(Of roomTranslation) = New List(Of roomTranslation)
    Public Property SavedVersion As ERSVersions = ERSVersions.vUnknown

    'communication
    Public Property ConnectionType As ConnectionTypes = ConnectionTypes.TCP
    Public Property ServerIPAddress As String = ""
    Public Property ServerBroadcastPort As Integer = 13001
    Public Property ServerUdpMessagingRetries As Integer = 1
    Public Property ServerSendTimerInterval As Integer = 50 'to be used with udp


    'location
    Public Property PreferredPresetScreenLocation As screenLocations = screenLocations.slUnknown
    Public Property UseCustomScreenLocation As Boolean = False
    Public Property PreferredServerScreenNumber As Integer = 0 '-1 = unknown. For server only
    Public Property PreferredServerScreenLeft As Integer = 0 '-1 = unknown. For server only (can't be set from settings)
    Public Property PreferredServerScreenTop As Integer = 0 '-1 = unknown. For server only(can't be set from settings)
    Public Property PreferredServerScreenWidth As Integer = 0 '-1 = unknown. For server only (can't be set from settings)
    Public Property PreferredServerScreenHeight As Integer = 0 '-1 = unknown. For server only (can't be set from settings)
    Public Property PanelColor As String = "SlateGray" 'For client only
    Public Property PreferredClientScreenNumber As Integer = 0 ' -1 = unknown. For client only


    Public Property ClientStartOnSameComputer As Boolean = False
    Public Property RunOnStartAllRooms As Boolean = True
    Public Property AutomaticallyStartServerOnRun As Boolean = False


    Public Property Resolution As Size = New Size(0, 0)
    Public Property serverAspectRatio As Boolean = True
    Public Property clientAspectRatio As Boolean = True
    Public Property clientMouseCursorHidden As Boolean = True
    Public Property clientForceFocus As Boolean = False
    Public Property AlwaysUseScriptEditor As Boolean = False


    Public Property RoomTemplate As localRoomTemplate = New localRoomTemplate
    Public Property SendAlertAfterEveryMessage As Boolean = True

    'API port
    Public Property EnableAPI As Boolean = False
    Public Property APIPort As String = "8080"

    Public Property EnableHAM As Boolean = False
    Public Property HAMPort As String = "COM3"

    Public Property EnableMicrophone As Boolean = False
    Public Property MicrophoneUdpPort As Integer = 13901

    Public Property EnableExternalController As Boolean = False
    Public Property ExternalControllerPort As Integer = 13801
    Public Property ExternalControllers As List(Of externalController) = New List(Of externalController)
    Public Property RoomSnapshotIntervalSeconds As Integer = 60

    Public Function CurrentRoomPath() As String
        ' The folder is the base rooms path followed by the slot number, passed through
        ' FileUtils.Slash; for example, slot 3 gives the base path plus "3".
        Dim result As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & CStr(Slot))

        Try
            If Not IO.Directory.Exists(result) Then
                IO.Directory.CreateDirectory(result)
            End If
        Catch ex As Exception
            ' A failed create is only logged, and the path is still returned, so a caller may get
            ' a folder that does not exist.
            logUtils.Current.log($"Could not create folder {result}. Error: {ex.Message}", True)
        End Try

        Return result
    End Function

    Public Function CurrentRoomPathML() As String
        ' Because this goes through CurrentRoomPath, the slot folder is created first; then
        ' "MultiLanguageResources\" is appended and created beneath it.
        Dim result As String = FileUtils.Slash(CurrentRoomPath()) & "MultiLanguageResources\"

        Try
            If Not IO.Directory.Exists(result) Then
                IO.Directory.CreateDirectory(result)
            End If
        Catch ex As Exception
            logUtils.Current.log($"Could not create multi-language folder {result}. Error: {ex.Message}", True)
        End Try

        Return result
    End Function

    Public Function EnabledExternalControllers() As List(Of externalController)
        Dim result As New List(Of externalController)
        ' The stored order is kept, and when no controller is enabled the result is an empty list
        ' rather than Nothing.
        For Each ec As externalController In ExternalControllers
            If ec.Enabled Then
                result.Add(ec)
            End If
        Next

        Return result
    End Function

    Public Function UsedFontList() As List(Of String)
        Dim result As New List(Of String)

        ' There are always six entries in this fixed order, one per template element; repeated
        ' families are not merged.
        result.Add(RoomTemplate.roomFont.FontFamily)
        result.Add(RoomTemplate.headerLabel.FontFamily)
        result.Add(RoomTemplate.timerLabel.FontFamily)
        result.Add(RoomTemplate.messageLabel.FontFamily)
        result.Add(RoomTemplate.subtimerLabel.FontFamily)
        result.Add(RoomTemplate.buttonLabel.FontFamily)

        Return result
    End Function

    Public Sub renameRoomHint(rh As roomHint, newScriptName As String)

        rh.Name = newScriptName
        ' Removing with trueDelete False keeps the hint's file on disk, and the configuration is
        ' saved once while the hint is absent.
        removeHintWithGUID(rh.rhGUID, False)
        ' The same object is added back, so the renamed hint moves to the end of roomHints, and
        ' the configuration is then saved a second time.
        RoomTemplate.roomHints.Add(rh)

        localRoomSingleton.saveRoomConfig()

    End Sub

    Public Function removeHintWithGUID(delGUID As String, Optional trueDelete As Boolean = False) As Boolean


        ' The lookup searches the template of localRoomSingleton.Current, while the removal below
        ' acts on this instance's RoomTemplate.
        Dim theHintToDelete As roomHint = GetRhWithGUID(delGUID)
        If theHintToDelete Is Nothing Then
            Return False
        Else

            RoomTemplate.roomHints.Remove(theHintToDelete)
            localRoomSingleton.saveRoomConfig()

            If trueDelete Then
                ' The hint's file is named by its GUID directly under the current room's folder;
                ' if no such file exists, the step is skipped.
                Dim deletefromPath As String = localRoomSingleton.Current.CurrentRoomPath & theHintToDelete.rhGUID
                If IO.File.Exists(deletefromPath) Then
                    IO.File.Delete(deletefromPath)
                End If
            End If

            ' True means the entry was found and removed from the list, whether or not a file was
            ' deleted.
            Return True
        End If


    End Function
    Public Function GetRhWithGUID(rhGUID As String) As roomHint

        For Each rh As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
            ' Both GUIDs are upper-cased before comparing, so "ab" matches "AB"; the first match
            ' in list order is returned.
            If rh.rhGUID.ToUpper = rhGUID.ToUpper Then
                Return rh
            End If
        Next

        ' Nothing means no match, which removeHintWithGUID turns into False.
        Return Nothing
    End Function
End Class
