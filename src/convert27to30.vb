''' <summary>
''' Upgrades a room saved as v2.7 to v3.0. It deletes the v2.5 sample-room zip when present, sets
''' the connection type to TCP, stamps v3.0 and saves. Rooms at any other version pass through
''' untouched, and exceptions are only logged.
''' </summary>
Public Class convert27to30

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current.SavedVersion = ERSVersions.v27 Then

                removeEarlierDemoRoomVersions()


                Dim roomFolder = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)

                localRoomSingleton.Current.ConnectionType = ConnectionTypes.TCP
                localRoomSingleton.Current.SavedVersion = ERSVersions.v30

                localRoomSingleton.saveRoomConfig()

            End If
        Catch ex As Exception
            logUtils.Current.log("ROOM CONVERSION FAILED (v2.7 to v3.0): " + ex.Message)
        End Try
    End Sub


    Private Shared Sub writeDummyFile(ByVal f As String)
        If Not System.IO.File.Exists(f) Then
            Try

                Dim writer As System.IO.StreamWriter
                writer = My.Computer.FileSystem.OpenTextFileWriter(f, True)
                writer.Close()
            Catch ex As Exception
                logUtils.Current.log(String.Format("An error occured while writing to file ({0})", f) + vbCrLf & "Please make sure you have sufficient rights to access this folder." + vbCrLf & ex.Message, True)
            End Try
        End If
    End Sub

    Private Shared Sub removeEarlierDemoRoomVersions()
        RemoveDemoFile(FileUtils.GetZIPfilePath() & "SampleRoom (v2.5).zip")
    End Sub

    Private Shared Sub RemoveDemoFile(ByVal filename As String)
        ' The existence check means a zip that is already gone raises nothing, while other delete
        ' errors go to Convert's Catch.
        If System.IO.File.Exists(filename) Then My.Computer.FileSystem.DeleteFile(filename)
    End Sub

End Class
