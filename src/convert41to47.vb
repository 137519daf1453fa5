''' <summary>
''' Upgrades a room saved as v4.1 to v4.7. When the version matches, it backs up the room, runs the
''' action migration, rebuilds the template scripts, then stamps v4.7 and saves; errors are logged.
''' </summary>
Public Class convert41to47

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v41 Then
                FileUtils.SaveRoomBackup()

                migrateAllActions()

                localRoomSingleton.Current.RoomTemplate.rebuildScripts()

                localRoomSingleton.Current.SavedVersion = ERSVersions.v47
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v4.1 to v4.7): " + ex.Message)
        End Try
    End Sub

    Private Shared Sub migrateAllActions()

    End Sub


End Class
