''' <summary>
''' Upgrades a room saved as v3.0 to v3.1 by deleting the v3.0 sample-room zip, giving the room an
''' external controller port, stamping v3.1 and saving. Any exception is logged and swallowed.
''' </summary>
Public Class convert30to31

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v30 Then

                removeEarlierDemoRoomVersions()

                ' The port is a fixed offset from the broadcast port, e.g. 5000 gives 5800.
                localRoomSingleton.Current().ExternalControllerPort = localRoomSingleton.Current().ServerBroadcastPort + 800
                localRoomSingleton.Current().SavedVersion = ERSVersions.v31
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v3.0 to v3.1): " + ex.Message)
        End Try
    End Sub

    Private Shared Sub removeEarlierDemoRoomVersions()
        RemoveDemoFile(FileUtils.GetZIPfilePath() & "SampleRoom (v3.0).zip")
    End Sub

    Private Shared Sub RemoveDemoFile(ByVal filename As String)
        If System.IO.File.Exists(filename) Then My.Computer.FileSystem.DeleteFile(filename)
    End Sub

End Class
