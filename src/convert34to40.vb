Public Class convert34to40

    Public Shared Sub Convert()
        Try
            If localRoomSingleton.Current().SavedVersion = ERSVersions.v34 Then

                migrateAllSScriptsGUIDformat()
                migrateAllProperlyDefinedTimedScripts()

                migrateAfterManualTimerManipulation()

                migrateAllFilesToXML()

                migrateXMLGUID()

                localRoomSingleton.Current.RoomTemplate.rebuildScripts()

                localRoomSingleton.Current.SavedVersion = ERSVersions.v40
                localRoomSingleton.saveRoomConfig()
            End If
        Catch ex As Exception
            logUtils.Current().log("ROOM CONVERSION FAILED (v3.4 to v4.0): " + ex.Message)
        End Try
    End Sub

    Private Shared Sub migrateAllSScriptsGUIDformat()
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.ToList()
            hint.rhGUID = Guid.NewGuid().ToString("B")
            localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID, True)
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(hint)
        Next
    End Sub

    Private Shared Sub migrateAllProperlyDefinedTimedScripts()
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Timed).ToList()
            hint.TimedTrigger = localRoomSingleton.Current.RoomTemplate.RemainingMinutes - hint.TimedTrigger
            localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID, True)
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(hint)
        Next
    End Sub

    Private Shared Sub migrateXMLGUID()
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
            If Not hint.FollowUpScript = "" Then
                hint.FollowUpScript = replaceScriptNameByGUID(hint.FollowUpScript)
            End If

            If Not hint.KeypadTriggerIncorrectScript = "" Then
                hint.KeypadTriggerIncorrectScript = replaceScriptNameByGUID(hint.KeypadTriggerIncorrectScript)
            End If
        Next
    End Sub

    Private Shared Function replaceScriptNameByGUID(ByVal scriptName As String) As String
        Dim ret As String = ""
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
            If hint.Name.ToUpper() = scriptName.ToUpper() Then
                ret = hint.rhGUID
            End If
        Next
        Return ret
    End Function

    Private Shared Sub migrateAfterManualTimerManipulation()
        ' inject general trigger for after manual timer manipulation
        Dim F1 = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
        Dim A7fn As String = (F1 & constants.afterTimerChangeScript)
        Dim scriptcode As String = String.Format("{0}Alert", constants.autoGenPrefix)
        Using sw As IO.StreamWriter = IO.File.AppendText(A7fn)
            sw.WriteLine(scriptcode)
        End Using
    End Sub

    Private Shared Function stripScriptName(ByVal scriptName As String, ByVal replaceString As String) As String
        stripScriptName = scriptName

        If stripScriptName.ToUpper().StartsWith(replaceString.ToUpper() + ".") Then
            stripScriptName = stripScriptName.Substring(replaceString.Length + 1, stripScriptName.Length - (replaceString.Length + 1))
        End If
    End Function

    Private Shared Sub migrateAllFilesToXML()
        'Find all the ers files in the editing room
        Dim E_FilesInRoomDir As New Generic.List(Of String)

        Dim F1 = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
        E_FilesInRoomDir.AddRange(IO.Directory.GetFiles(F1, String.Format("*.{0}", constants.defaultExtension), IO.SearchOption.TopDirectoryOnly))
        Dim file2fileName As String
        Dim shortName As String
        For Each file2 As String In E_FilesInRoomDir.ToArray
            file2fileName = IO.Path.GetFileName(file2).Replace(String.Format(".{0}", constants.defaultExtension), "")
            Dim scriptType As RoomHintTriggerTypes = RoomHintTriggerTypes.None
            If file2fileName.ToUpper().StartsWith(constants.deprecatedGeneral.ToUpper()) Then
                ' These will not be migrated.
                Continue For
            Else
                If file2fileName.ToUpper().StartsWith(constants.deprecatedAction.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.None
                    file2fileName = stripScriptName(file2fileName, constants.deprecatedAction)
                End If

                If file2fileName.ToUpper().StartsWith(constants.deprecatedTimed.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.Timed
                    file2fileName = stripScriptName(file2fileName, constants.deprecatedTimed)
                End If

                If file2fileName.ToUpper().StartsWith(constants.deprecatedManual.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.Manual
                    file2fileName = stripScriptName(file2fileName, constants.deprecatedManual)
                End If

                If file2fileName.ToUpper().StartsWith(constants.deprecatedHam.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.HomeAutomation
                    file2fileName = stripScriptName(file2fileName, constants.deprecatedHam)
                End If

                shortName = IO.Path.GetFileName(file2)
            End If

            Dim fn As String = F1 & shortName
            Dim existingName As String = "" ' this will contain the scriotName if it exists in xml file.
            Dim scriptExists As Boolean = False

            For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
                If hint.TriggerType = scriptType Then

                    If hint.rhGUID = file2fileName Then
                        existingName = hint.rhGUID
                        scriptExists = True
                        Exit For
                    Else

                        If Not scriptType = RoomHintTriggerTypes.Timed Then
                            If hint.Name.ToUpper() = file2fileName.ToUpper() Then
                                scriptExists = True
                                existingName = hint.rhGUID
                                Exit For
                            End If
                        Else
                            If IsNumeric(file2fileName) Then
                                Dim tmm As Integer = file2fileName
                                If tmm < 0 Then tmm = 0

                                If hint.TimedTrigger = tmm Then
                                    scriptExists = True
                                    existingName = hint.rhGUID
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            If Not scriptExists Then
                Dim newScriptHint As New roomHint
                existingName = newScriptHint.rhGUID


                newScriptHint.Name = file2fileName
                newScriptHint.AutoGenerateScriptCode = False
                newScriptHint.TriggerType = scriptType
                If scriptType = RoomHintTriggerTypes.Timed Then
                    If file2fileName.Contains(".") Then
                        Dim tmm As Integer = file2fileName.Split(".")(0)
                        Dim seconds As Integer = file2fileName.Split(".")(1)
                        If tmm < 0 Then tmm = 0
                        newScriptHint.TimedTrigger = tmm
                        newScriptHint.TimedTriggerSeconds = seconds
                    Else
                        Dim tmm As Integer = file2fileName
                        If tmm < 0 Then tmm = 0
                        newScriptHint.TimedTrigger = tmm
                    End If
                End If

                localRoomSingleton.Current.RoomTemplate.roomHints.Add(newScriptHint)
                My.Computer.FileSystem.RenameFile(fn, existingName)
            Else


                My.Computer.FileSystem.RenameFile(fn, existingName)
            End If

        Next

        localRoomSingleton.saveRoomConfig()
    End Sub

End Class
