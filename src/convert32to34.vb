''' <summary>
''' Upgrades a room saved as v3.2 to v3.4. The room-level external controller settings become a new
''' entry in the ExternalControllers list, then the room is stamped v3.4 and saved; errors are
''' logged.
''' </summary>
Public Class convert32to34

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v32 Then

                createNewExternalController()

                localRoomSingleton.Current.SavedVersion = ERSVersions.v34
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v3.2 to v3.4): " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This adds rather than replaces, so any controllers already in the list stay alongside the
    ''' new one.
    ''' </summary>
    Private Shared Sub createNewExternalController()
        Dim newEC As New externalController
        newEC.ID = 1
        newEC.Enabled = localRoomSingleton.Current.EnableExternalController
        newEC.ExternalControllerConnectionPort = localRoomSingleton.Current.ExternalControllerPort
        localRoomSingleton.Current.ExternalControllers.Add(newEC)
    End Sub

End Class
