''' <summary>
''' Runs startupClass.convertAll on old rooms, with DialogCatcher answering Yes to every question. A
''' room saved as v3.4 with a Manual.Door.ers script ends at v4.7. Its script becomes a Manual
''' action named Door, whose GUID-named file holds the old text, and an after-timer-change script is
''' added. A v1.x ActiveRoom folder is backed up to a zip, removed, and becomes room 1.
''' </summary>
Public Class MigrationTests
    ''' <summary>convertAll brings a v3.4 room up to date: named scripts become actions.</summary>
    <Fact>
    Public Sub OlderRoomIsBroughtUpToDate()
        Dim room As String = UseNewRoom(1)
        localRoomSingleton.Current.SavedVersion = ERSVersions.v34
        localRoomSingleton.saveRoomConfig()
        File.WriteAllText(room & "Manual.Door.ers", "SetMessage(""Open the door"")")
        ' Freeing the singleton makes convertAll load the saved v3.4 room from disk rather than
        ' use the one in memory.
        localRoomSingleton.Free()

        ' A second backup in the same minute asks to overwrite.
        Using dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            startupClass.convertAll()
        End Using

        Assert.Equal(ERSVersions.v47, localRoomSingleton.Current.SavedVersion)
        Dim door As roomHint = localRoomSingleton.Current.RoomTemplate.roomHints.Single(Function(h) h.Name = "Door")
        Assert.Equal(RoomHintTriggerTypes.Manual, door.TriggerType)
        Assert.Contains("Open the door", File.ReadAllText(room & door.rhGUID))
        Assert.False(File.Exists(room & "Manual.Door.ers"))
        Assert.True(File.Exists(room & constants.afterTimerChangeScript))
    End Sub

    ''' <summary>A v1.x room is zipped into the ZIP folder, made if missing, and becomes room 1.</summary>
    <Fact>
    Public Sub VersionOneRoomIsBackedUpAndBecomesRoomOne()
        Dim folder As String = UseNewRoomsFolder()
        Directory.CreateDirectory(Path.Combine(folder, "ActiveRoom"))
        File.WriteAllText(Path.Combine(folder, "ActiveRoom", "Door.ers"), "SetFontSizeTimer(40)")
        ' Starting one second back lets the backup made during this run be found by its write time
        ' and deleted, even with coarse file timestamps.
        Dim started As Date = Now.AddSeconds(-1)

        Using dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            startupClass.convertAll()
            Assert.True(dialogs.Saw("v1.0 to v2.0 migration"))
            Assert.DoesNotContain("An error occured", dialogs.Titles)
        End Using
        File.Delete(Directory.GetFiles(FileUtils.GetZIPfilePath(), "*.BACKUP.zip").Single(Function(f) File.GetLastWriteTime(f) >= started))
        Assert.False(Directory.Exists(Path.Combine(folder, "ActiveRoom")))
        Assert.True(File.Exists(Path.Combine(folder, "1", "SETTINGS.XML")))
    End Sub
End Class
