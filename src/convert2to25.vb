''' <summary>
''' Handles a room whose saved version is still unknown, which the log labels v2.0. It deletes the
''' v2.1 sample-room zip, turns on AlwaysUseScriptEditor and saves the room config. Exceptions are
''' logged, not thrown.
''' </summary>
Public Class convert2to25

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current.SavedVersion = ERSVersions.vUnknown Then
                removeEarlierDemoRoomVersions()

                localRoomSingleton.Current.AlwaysUseScriptEditor = True

                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current.log("ROOM CONVERSION FAILED (v2.0 to v2.5): " + ex.Message)
        End Try
    End Sub

    Private Shared Sub removeEarlierDemoRoomVersions()
        RemoveDemoFile(FileUtils.GetZIPfilePath() & "SampleRoom (v2.1).zip")
    End Sub

    Private Shared Sub RemoveDemoFile(ByVal filename As String)
        If System.IO.File.Exists(filename) Then My.Computer.FileSystem.DeleteFile(filename)
    End Sub


End Class
