''' <summary>
''' Brings saved settings and the current room from the v2.5 format to v2.7. The first block runs
''' only while the Licenses list is empty and the legacy license key and activation code are both
''' non-blank; it copies that pair into a new license entry and saves the settings. The second block
''' runs only for a room saved as v2.5. It creates empty after-timer-change and after-load-snapshot
''' script files in the room's slot folder, sets the microphone port and snapshot interval, stamps
''' v2.7 and saves. Each block has its own Try, so a failure in one is logged and the other still
''' runs.
''' </summary>
Public Class convert25to27

    Public Shared Sub Convert()
        Try
            If generalSettingsSingleton.Current.Licenses.Count = 0 Then
                If generalSettingsSingleton.Current.LicenseKey IsNot Nothing Then
                    If Not generalSettingsSingleton.Current.LicenseKey.Trim() = "" Then

                        If Not generalSettingsSingleton.Current.ActivationCode.Trim() = "" Then

                            Dim license As New ersLicense
                            license.LicenseKey = generalSettingsSingleton.Current.LicenseKey
                            license.ActivationCode = generalSettingsSingleton.Current.ActivationCode
                            generalSettingsSingleton.Current.Licenses.Add(license)
                            generalSettingsSingleton.saveConfig()

                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            logUtils.Current.log("SETTINGS CONVERSION FAILED (v2.5 to v2.7): " + ex.Message)
        End Try


        Try
            If localRoomSingleton.Current.SavedVersion = ERSVersions.v25 Then
                '' Add dummy file so we can detect if room was loaded successfully
                Dim roomFolder = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
                Dim afterTimerChangeFile As String = (roomFolder & constants.afterTimerChangeScript)
                writeDummyFile(afterTimerChangeFile)
                Dim afterLoadSnapshotFile As String = (roomFolder & "General.AfterLoadSnapshot.ers")
                writeDummyFile(afterLoadSnapshotFile)

                ' The microphone port is a fixed offset from the broadcast port, e.g. a broadcast
                ' port of 5000 gives 5900.
                localRoomSingleton.Current.MicrophoneUdpPort = localRoomSingleton.Current.ServerBroadcastPort + 900
                localRoomSingleton.Current.RoomSnapshotIntervalSeconds = 0
                localRoomSingleton.Current.SavedVersion = ERSVersions.v27

                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current.log("ROOM CONVERSION FAILED (v2.5 to v2.7): " + ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Creates an empty file by opening the path in append mode and closing it at once. A file that
    ''' already exists is not touched, and write failures are logged here instead of reaching
    ''' Convert.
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
