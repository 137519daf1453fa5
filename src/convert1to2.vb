' Migrates a room from the old single "ActiveRoom" folder to the numbered slot layout, and
' rewrites its script files to the new command names and parameters. Convert runs only while that
' folder exists. It calls Go, removes the old demo zip, and reads the shared conversionFailed flag
' to decide whether to show the success message. Go makes a zip backup first, renames the folder
' to slot 1, saves a new room config, and then rewrites each .ers script line by line. Any
' exception that escapes these steps sets the flag and renames the folder to
' "ActiveRoom.CONVERSIONERROR", so Convert no longer finds "ActiveRoom" on later runs.
Imports System.IO

Public Class convert1to2

    ''' <summary>
    ''' Shared between Convert and Go, so Convert resets it before each run.
    ''' </summary>
    Private Shared conversionFailed As Boolean = False

    Public Shared Sub Convert()
        ' After a successful Go this folder has been renamed to the slot number, so the migration
        ' runs only once.
        Dim oldProgramdataFolder As String = Slash(GetBaseRoomsPath() & "ActiveRoom")
        If (Directory.Exists(oldProgramdataFolder)) Then
            conversionFailed = False
            Go(oldProgramdataFolder)
            ' Go catches its own exceptions, so the demo cleanup runs even when the conversion
            ' failed. The message is shown only when the conversion succeeded.
            removeEarlierDemoRoomVersions()
            If Not conversionFailed Then MessageBox.Show("A room created in v1.x was migrated to v2.0. Your original room was backed up into your ZIP folder." & vbCrLf & vbCrLf & "Various functions and names have been updated in your script files.", "v1.0 to v2.0 migration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Shared Sub removeEarlierDemoRoomVersions()
        ' Deletes the old sample room archive from the ZIP folder.
        RemoveDemoFile(GetZIPfilePath() & "SampleRoom.zip")
    End Sub

    Private Shared Sub RemoveDemoFile(filename As String)
        ' File.Exists guards DeleteFile, which throws when the file is missing.
        If File.Exists(filename) Then My.Computer.FileSystem.DeleteFile(filename)
    End Sub

    Private Shared Sub Go(oldProgramdataFolder As String)
        Try
            'Store old zip file
            Dim newZipFile = GetZIPfilePath() & $"{DateTime.Now.ToString("yyyyMMdd HHmm")}.BACKUP.zip"
            ' The ZIP folder is created before zipping so that ZipFolder has a target directory.
            If Not Directory.Exists(GetZIPfilePath()) Then Directory.CreateDirectory(GetZIPfilePath())
            ' The backup is taken before anything is renamed or rewritten, so the untouched room
            ' is kept.
            ZipFolder(oldProgramdataFolder, newZipFile)

            'Move to new folder structure
            startupParametersSingleton.Current.Slot = 1
            ' RenameDirectory takes only the new folder name, so the slot number 1 becomes a
            ' sibling folder named "1" under the rooms path, which is the path newRoomfolder
            ' points to.
            My.Computer.FileSystem.RenameDirectory(oldProgramdataFolder, startupParametersSingleton.Current.Slot)
            Dim roomName As String = localRoomSingleton.Current.RoomName

            'Init new local room
            localRoomSingleton.Current.Resolution = New Size(1024, 768)
            ' Sets the room resolution to 1024x768 and persists it through saveRoomConfig.
            localRoomSingleton.saveRoomConfig()

            'Fix code
            Dim newRoomfolder = Slash(GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
            For Each scriptFilename As String In System.IO.Directory.GetFiles(newRoomfolder, "*.ers", SearchOption.TopDirectoryOnly)
                ' RenameFile expects a bare name, while the reader needs the full path, so both
                ' forms are kept.
                Dim tempScriptFilename As String = Path.GetFileName(scriptFilename) & ".OLD"
                Dim tempScriptFilenamePath As String = newRoomfolder & tempScriptFilename

                My.Computer.FileSystem.RenameFile(scriptFilename, tempScriptFilename)

                ' The original name is free after the rename, so this append-mode writer starts a
                ' new file that receives the converted lines.
                Dim writer As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(scriptFilename, True)
                Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(tempScriptFilenamePath)
                Dim lineIn As String = Nothing
                Try
                    Do
                        lineIn = reader.ReadLine()

                        ' ReadLine returns Nothing at end of file, which also ends the loop. Lines
                        ' that are empty after conversion are not written, so blank lines are
                        ' dropped.
                        If lineIn IsNot Nothing Then

                            'UPDATE COMMANDS
                            Dim lineOut As String = lineIn
                            ' Order matters here. sReplace ignores case, so "SetFontSizeTimer"
                            ' would also match the start of "SetFontSizeTimeRemaining"
                            ' ("...TimeR"). This longer name must therefore be replaced first.
                            lineOut = sReplace(lineOut, "SetFontSizeTimeRemaining", "SetHeaderFontSize")
                            lineOut = sReplace(lineOut, "SetFontSizeTimer", "SetTimerFontSize")
                            lineOut = sReplace(lineOut, "SetFontSizeMessage", "SetMessageFontSize")
                            lineOut = sReplace(lineOut, "SetColoredMessage", "SetMessage")
                            lineOut = sReplace(lineOut, "SetLabelRemainingTimeCaption", "SetHeaderCaption")

                            'Barcode to keycode
                            lineOut = sReplace(lineOut, "AddBarcodeScannerCode", "AddKeyCode")
                            lineOut = sReplace(lineOut, "RemoveBarcodeScannerCode", "RemoveKeyCode")
                            ' "RemoveAllBarcodeScannerCodes" does not contain
                            ' "RemoveBarcodeScannerCode", so the line above leaves it alone.
                            lineOut = sReplace(lineOut, "RemoveAllBarcodeScannerCodes", "RemoveAllKeyCodes")


                            'Take the file, add "True" as last parameter
                            If lineOut.ToUpper.Contains("SETIMAGEFULLSCREEN") Then
                                ' The rename ignores case, like the check above.
                                lineOut = sReplace(lineOut, "SetImageFullScreen", "SetImage")
                                ' Inserts "; True" before every ")" on the line. For example,
                                ' "SetImageFullScreen(a.jpg)" becomes "SetImage(a.jpg; True)".
                                lineOut = lineOut.Replace(")", "; True" & ")")
                            End If

                            'Take the file, add "False" as looping parameter
                            If lineOut.ToUpper.Contains("PLAYAUDIOFILEONCE") Or lineOut.ToUpper.Contains("PLAYVIDEOFILEONCE") Then
                                lineOut = sReplace(lineOut, "PlayAudioFileOnce", "PlayAudioFile")
                                lineOut = sReplace(lineOut, "PlayVideoFileOnce", "PlayVideoFile")

                                ' Removes every ")" and appends one closing parameter. For
                                ' example, "PlayAudioFileOnce(x.mp3)" becomes
                                ' "PlayAudioFile(x.mp3; False)".
                                lineOut = lineOut.Replace(")", "") & "; False" & ")"
                            End If

                            'Take the file, add "True" as looping parameter
                            If lineOut.ToUpper.Contains("PLAYAUDIOFILELOOP") Or lineOut.ToUpper.Contains("PLAYVIDEOFILELOOP") Then
                                lineOut = sReplace(lineOut, "PlayAudioFileLoop", "PlayAudioFile")
                                lineOut = sReplace(lineOut, "PlayVideoFileLoop", "PlayVideoFile")

                                ' Same approach, with looping set to True. For example,
                                ' "PlayVideoFileLoop(v.mp4)" becomes "PlayVideoFile(v.mp4; True)".
                                lineOut = lineOut.Replace(")", "") & "; True" & ")"
                            End If

                            If lineOut.ToUpper.Contains("COMPAREVARIABLE") Then
                                Dim lineOut2 As String = ""
                                Dim cnt As Integer = 0
                                ' Inserts "=" as a new second parameter and appends ";" after each
                                ' segment. For example, "CompareVariable(a;b)" splits into
                                ' "CompareVariable(a" and "b)" and becomes
                                ' "CompareVariable(a;=;b);".
                                For Each splt As String In lineOut.Split(";")
                                    lineOut2 = lineOut2 & splt & ";"
                                    If cnt = 0 Then
                                        lineOut2 = lineOut2 & "=;"
                                    End If
                                    cnt = cnt + 1
                                Next
                                lineOut = lineOut2
                            End If

                            'WRITE IT
                            If lineOut <> "" Then writer.WriteLine(lineOut)
                        End If

                    Loop Until lineIn Is Nothing

                Catch ex As Exception
                    ' Errors inside a single script's loop are only logged. They do not set
                    ' conversionFailed, and the remaining scripts are still processed.
                    logUtils.Current.log($"An error occured while accessing file ({scriptFilename})" + Environment.NewLine & "Please make sure you have sufficient rights to access this folder." + Environment.NewLine & ex.Message, True)
                Finally
                    reader.Close()
                    writer.Close()
                End Try
                ' Runs after both streams are closed, because the open reader holds the .OLD file.
                My.Computer.FileSystem.DeleteFile(tempScriptFilenamePath)
            Next

            'Write new script for dealing with actions that occur after the user manipulates timers (by manual, server or keypad)
            Dim filename As String = newRoomfolder & "General.AfterTimerManipulation.ers"
            ' Append mode creates the file empty if it is missing and leaves any existing content
            ' as it is.
            Dim emptyFileWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(filename, True)
            emptyFileWriter.Close()

        Catch ex As Exception
            conversionFailed = True
            Dim failedFolder As String = oldProgramdataFolder
            ' If the rename to the slot folder already happened, the old path no longer exists, so
            ' the slot folder is renamed instead.
            If Not Directory.Exists(failedFolder) Then failedFolder = Slash(GetBaseRoomsPath() & startupParametersSingleton.Current.Slot)
            My.Computer.FileSystem.RenameDirectory(failedFolder, "ActiveRoom.CONVERSIONERROR")
            logUtils.Current.log("ROOM CONVERSION FAILED (v1.x to v2.0): " & ex.Message, False)
        End Try
    End Sub

    Private Shared Function sReplace(original As String, findValue As String, replaceWith As String) As String
        ' The search text is used as a regex pattern, replaced everywhere on the line and matched
        ' without regard to case. None of the names passed in contain regex metacharacters.
        Return System.Text.RegularExpressions.Regex.Replace(original, findValue, replaceWith, Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function
End Class
