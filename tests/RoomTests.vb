''' <summary>
''' Checks three room forms against what is saved on disk. After each form saves, localRoomSingleton
''' is freed so that the next read of Current reloads the written room. The settings form keeps
''' name, port and connection type, and writes and then removes a Run registry value. Exports of
''' each style are unzipped and compared, and the language editor stores a translation tagged with
''' its language.
''' </summary>
Public Class RoomTests
    ''' <summary>Room settings load and save the room's; "Start when Windows starts" toggles the Run value.</summary>
    <Fact>
    Public Sub RoomSettingsLoadAndSave()
        UseNewRoom(3)
        localRoomSingleton.Current.RoomName = "Laboratory"
        localRoomSingleton.Current.ServerBroadcastPort = 13003
        localRoomSingleton.Current.ConnectionType = ConnectionTypes.UDP
        localRoomSingleton.saveRoomConfig()
        ' The Run value is named after the room's GUID, so each room has its own entry. Its
        ' command line passes /CLIENT and the room's slot, here 3.
        Dim rk As String = "Brisazo_" & localRoomSingleton.Current.GUID.ToString

        Using f As New formConfigurationRoom, dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            f.Show()
            Assert.Equal("Laboratory", f.tbRoomName.Text)
            Assert.Equal("Start when Windows starts", f.btnAutoStart.Text)
            ' The first click writes the value and changes the caption, and the second click
            ' deletes it again.
            Raise(f, "btnAutoStart_Click")
            Dim run = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
            Assert.Equal($"""{Application.ExecutablePath}"" /CLIENT /SLOT;3", CStr(run.GetValue(rk)))
            Assert.Equal("Don't start when Windows starts", f.btnAutoStart.Text)
            Raise(f, "btnAutoStart_Click")
            Assert.Null(run.GetValue(rk))
            f.tbRoomName.Text = "Laboratory 2"
            Raise(f, "btnSave_Click")
        End Using
        ' Freeing forces a reload from disk, so these checks read what btnSave wrote rather than
        ' the edited object.
        localRoomSingleton.Free()
        Assert.Equal("Laboratory 2", localRoomSingleton.Current.RoomName)
        Assert.Equal(13003, localRoomSingleton.Current.ServerBroadcastPort)
        Assert.Equal(ConnectionTypes.UDP, localRoomSingleton.Current.ConnectionType)
    End Sub

    ''' <summary>Full exports hold scripts, media and subfolders, scripts-only ones the scripts; a bad place fails.</summary>
    <Fact>
    Public Sub RoomExportThenImport()
        Dim room As String = UseNewRoom(1)
        Dim rh As New roomHint With {.Name = "Door"}
        localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
        localRoomSingleton.saveRoomConfig()
        File.WriteAllText(room & "General.Start.ers", "SetMessage(""Welcome"")")
        File.WriteAllText(room & rh.rhGUID, "SetMessage(""The door opens"")")
        File.WriteAllText(room & "door.png", "x")
        File.WriteAllText(localRoomSingleton.Current.CurrentRoomPathML & "intro_ENG.txt", "x")
        Using dialogs As New DialogCatcher
            ' Each style exports to a new temporary zip and unpacks into a new temporary folder.
            ' Scripts, including the action's GUID-named file, appear in both styles, but media
            ' and MultiLanguageResources appear only in Complete.
            For Each style As RoomExportStyles In {RoomExportStyles.Complete, RoomExportStyles.ScriptsOnly}
                Dim zip As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
                Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
                Assert.True(CallShared(GetType(FileUtils), "SaveRoomFile", style, zip))
                Assert.True(FileUtils.UnZipRoomFolder(zip, target))
                Assert.Equal("SetMessage(""Welcome"")", File.ReadAllText(Path.Combine(target, "General.Start.ers")))
                Assert.Equal("SetMessage(""The door opens"")", File.ReadAllText(Path.Combine(target, rh.rhGUID)))
                Assert.Equal(style = RoomExportStyles.Complete, File.Exists(Path.Combine(target, "door.png")))
                Assert.Equal(style = RoomExportStyles.Complete, File.Exists(Path.Combine(target, "MultiLanguageResources", "intro_ENG.txt")))
            Next

            ' A target under a folder that does not exist makes the export return False and show
            ' an error dialog, which DialogCatcher records.
            Assert.False(CallShared(GetType(FileUtils), "SaveRoomFile", RoomExportStyles.Complete, "/proc/no/such/folder/x.zip"))
            Assert.True(dialogs.Saw("An error occured"))
        End Using
    End Sub

    ''' <summary>formLanguageEditor keeps the translations of a room's language.</summary>
    <Fact>
    Public Sub LanguageEditorKeepsTranslations()
        UseNewRoom(1)
        ' The language is found by its English name, and its saved translation must carry the ISO
        ' code AFR.
        Dim rl As New roomLanguage With {.lang = languageUtils.findLanguageByString("Afrikaans"), .sortOrder = 1}
        localRoomSingleton.Current.SupportedLanguages.Add(rl)
        Using f As New formLanguageEditor
            f.prepareLanguage(rl)
            ' The row whose first cell is the room's win message is edited, and its second cell
            ' holds the translation.
            Dim row As DataGridViewRow = f.dgvTranslations.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = localRoomSingleton.Current.RoomTemplate.WinMessage)
            row.Cells(1).Value = "Geluk!"
            Raise(f, "btnSave_Click")
        End Using
        localRoomSingleton.Free()
        Dim t As roomTranslation = localRoomSingleton.Current.RoomTranslations.Single()
        Assert.Equal("Geluk!", t.translatedString)
        Assert.Equal("AFR", t.roomLang.lang.ISO)
    End Sub
End Class
