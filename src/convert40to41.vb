''' <summary>
''' Upgrades a room saved as v4.0 to v4.1. It first saves a backup of the room, then maps each
''' hint's older action flags onto the newer scene and follow-up fields, rebuilds the template's
''' scripts, stamps v4.1 and saves; exceptions are logged.
''' </summary>
Public Class convert40to41

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v40 Then
                FileUtils.SaveRoomBackup()

                migrateAllActions()

                localRoomSingleton.Current.RoomTemplate.rebuildScripts()

                localRoomSingleton.Current.SavedVersion = ERSVersions.v41
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v4.0 to v4.1): " + ex.Message)
        End Try
    End Sub

    Private Shared Sub migrateAllActions()
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.ToList()
            If hint.ClearNonMediaObjects Then
                hint.FollowUpClearScreen = ClearScreenActions.ClearMessageImage
            End If

            If hint.BackgroundImageAction Then
                hint.SceneBackground = hint.ImageFileAction
                hint.ImageFileAction = ""

            End If

            If hint.RemoveAllButtons Then
                hint.SceneClearScreen = ClearScreenActions.ClearMessageImageButtons
            End If

            If Not hint.MessageTextColor = "" Then
                hint.SceneMessageObject.ForeColor = hint.MessageTextColor
            End If

            If hint.AutoGenerateScriptCode Then
                localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID, True)
            Else
                localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID)
            End If

            localRoomSingleton.Current.RoomTemplate.roomHints.Add(hint)

        Next
    End Sub


End Class
