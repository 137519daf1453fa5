''' <summary>
''' Upgrades a room saved as v3.4 to v4.0, moving scripts from prefix-named files to roomHint
''' entries whose files are named by GUID. The steps run in a fixed order: hints get fresh GUIDs,
''' timed triggers are recounted, an Alert line is appended to the after-timer-change script, each
''' script file is matched to or turned into a hint and renamed to its GUID, and then follow-up and
''' keypad-incorrect script names are swapped for GUIDs. The name lookup must come after the file
''' step because that step adds hints the lookup searches. The template then rebuilds its scripts
''' before v4.0 is stamped and saved.
''' </summary>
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
        ' The loop runs over a ToList copy because the body removes and re-adds items in
        ' roomHints. Each hint gets a new GUID in the braced "B" format.
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.ToList()
            hint.rhGUID = Guid.NewGuid().ToString("B")
            localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID, True)
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(hint)
        Next
    End Sub

    Private Shared Sub migrateAllProperlyDefinedTimedScripts()
        ' Only Timed hints are changed. Each trigger becomes RemainingMinutes minus its old value,
        ' so with 60 remaining minutes a trigger at 15 becomes 45 and one at 60 becomes 0.
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Timed).ToList()
            hint.TimedTrigger = localRoomSingleton.Current.RoomTemplate.RemainingMinutes - hint.TimedTrigger
            localRoomSingleton.Current.removeHintWithGUID(hint.rhGUID, True)
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(hint)
        Next
    End Sub

    Private Shared Sub migrateXMLGUID()
        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
            ' Empty references stay empty. A non-empty reference becomes the GUID of the hint with
            ' that name, or "" when no name matches.
            If Not hint.FollowUpScript = "" Then
                hint.FollowUpScript = replaceScriptNameByGUID(hint.FollowUpScript)
            End If

            If Not hint.KeypadTriggerIncorrectScript = "" Then
                hint.KeypadTriggerIncorrectScript = replaceScriptNameByGUID(hint.KeypadTriggerIncorrectScript)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The name match ignores case and the loop doesn't stop at a hit, so with duplicate names the
    ''' last hint in the list wins; with no match the result is "".
    ''' </summary>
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
        Dim roomFolder = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
        Dim afterTimerChangeFile As String = (roomFolder & constants.afterTimerChangeScript)
        Dim scriptcode As String = String.Format("{0}Alert", constants.autoGenPrefix)
        ' AppendText creates the file if it is missing, and any lines already in the script stay
        ' above the new Alert line.
        Using sw As IO.StreamWriter = IO.File.AppendText(afterTimerChangeFile)
            sw.WriteLine(scriptcode)
        End Using
    End Sub

    ''' <summary>
    ''' Strips a leading "prefix." regardless of case and keeps the rest as written, e.g. prefix
    ''' "Abc" and name "ABC.Door" give "Door". A name without the dot after the prefix comes back
    ''' unchanged.
    ''' </summary>
    Private Shared Function stripScriptName(ByVal scriptName As String, ByVal replaceString As String) As String
        stripScriptName = scriptName

        If stripScriptName.ToUpper().StartsWith(replaceString.ToUpper() + ".") Then
            stripScriptName = stripScriptName.Substring(replaceString.Length + 1, stripScriptName.Length - (replaceString.Length + 1))
        End If
    End Function

    Private Shared Sub migrateAllFilesToXML()
        'Find all the ers files in the editing room
        Dim scriptFiles As New Generic.List(Of String)

        Dim roomFolder = FileUtils.Slash(FileUtils.GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
        scriptFiles.AddRange(IO.Directory.GetFiles(roomFolder, String.Format("*.{0}", constants.defaultExtension), IO.SearchOption.TopDirectoryOnly))
        Dim scriptName As String
        Dim shortName As String
        For Each scriptPath As String In scriptFiles.ToArray
            scriptName = IO.Path.GetFileName(scriptPath).Replace(String.Format(".{0}", constants.defaultExtension), "")
            Dim scriptType As RoomHintTriggerTypes = RoomHintTriggerTypes.None
            ' The prefix checks run in sequence on the already-stripped name, so the last matching
            ' prefix sets the type. A file with none of the prefixes keeps type None and its full
            ' base name.
            If scriptName.ToUpper().StartsWith(constants.deprecatedGeneral.ToUpper()) Then
                ' These will not be migrated.
                Continue For
            Else
                If scriptName.ToUpper().StartsWith(constants.deprecatedAction.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.None
                    scriptName = stripScriptName(scriptName, constants.deprecatedAction)
                End If

                If scriptName.ToUpper().StartsWith(constants.deprecatedTimed.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.Timed
                    scriptName = stripScriptName(scriptName, constants.deprecatedTimed)
                End If

                If scriptName.ToUpper().StartsWith(constants.deprecatedManual.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.Manual
                    scriptName = stripScriptName(scriptName, constants.deprecatedManual)
                End If

                If scriptName.ToUpper().StartsWith(constants.deprecatedHam.ToUpper()) Then
                    scriptType = RoomHintTriggerTypes.HomeAutomation
                    scriptName = stripScriptName(scriptName, constants.deprecatedHam)
                End If

                shortName = IO.Path.GetFileName(scriptPath)
            End If

            Dim fn As String = roomFolder & shortName
            Dim existingName As String = "" ' this will contain the scriotName if it exists in xml file.
            Dim scriptExists As Boolean = False

            ' A file matches a hint of the same trigger type in one of three ways: its name equals
            ' the hint's GUID exactly; for non-timed types, it equals the hint's name ignoring
            ' case; or, for timed types, a numeric name equals TimedTrigger once negatives are
            ' raised to 0.
            For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints
                If hint.TriggerType = scriptType Then

                    If hint.rhGUID = scriptName Then
                        existingName = hint.rhGUID
                        scriptExists = True
                        Exit For
                    Else

                        If Not scriptType = RoomHintTriggerTypes.Timed Then
                            If hint.Name.ToUpper() = scriptName.ToUpper() Then
                                scriptExists = True
                                existingName = hint.rhGUID
                                Exit For
                            End If
                        Else
                            If IsNumeric(scriptName) Then
                                Dim minutes As Integer = scriptName
                                If minutes < 0 Then minutes = 0

                                If hint.TimedTrigger = minutes Then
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


                newScriptHint.Name = scriptName
                newScriptHint.AutoGenerateScriptCode = False
                newScriptHint.TriggerType = scriptType
                If scriptType = RoomHintTriggerTypes.Timed Then
                    ' A timed name holds minutes, optionally followed by seconds after a dot.
                    ' "5.30" gives 5 minutes and 30 seconds, and "-2" gives 0 minutes. Non-numeric
                    ' text makes the implicit Integer conversion throw, which ends the conversion
                    ' in Convert's Catch.
                    If scriptName.Contains(".") Then
                        Dim minutes As Integer = scriptName.Split(".")(0)
                        Dim seconds As Integer = scriptName.Split(".")(1)
                        If minutes < 0 Then minutes = 0
                        newScriptHint.TimedTrigger = minutes
                        newScriptHint.TimedTriggerSeconds = seconds
                    Else
                        Dim minutes As Integer = scriptName
                        If minutes < 0 Then minutes = 0
                        newScriptHint.TimedTrigger = minutes
                    End If
                End If

                localRoomSingleton.Current.RoomTemplate.roomHints.Add(newScriptHint)
                ' RenameFile takes a bare new name, so the script stays in the room folder under
                ' the GUID alone, with no extension.
                My.Computer.FileSystem.RenameFile(fn, existingName)
            Else


                My.Computer.FileSystem.RenameFile(fn, existingName)
            End If

        Next

        localRoomSingleton.saveRoomConfig()
    End Sub

End Class
