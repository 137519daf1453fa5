''' <summary>
''' Upgrades a room saved as v3.1 to v3.2. It makes sure an after-manual-message script file exists
''' in the room's slot folder, then stamps v3.2 and saves; exceptions are logged.
''' </summary>
Public Class convert31to32

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v31 Then

                Dim roomFolder = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)

                Dim afterManualMessageFile As String = (roomFolder & constants.afterManualMessageScript)
                writeDummyFile(afterManualMessageFile)

                localRoomSingleton.Current.SavedVersion = ERSVersions.v32
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v3.1 to v3.2): " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the path in append mode and closing it creates an empty file. Files that already
    ''' exist keep their content, and write failures are logged here, so Convert still stamps and
    ''' saves the version.
    ''' </summary>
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

End Class
