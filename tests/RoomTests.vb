Public Class RoomTests
    ''' <summary>
    ''' The room settings dialog opens on the room's settings and saves them back: what the user
    ''' leaves alone stays as it was.
    ''' </summary>
    <Fact>
    Public Sub RoomSettingsLoadAndSave()
        UseNewRoom(3)
        localRoomSingleton.Current.RoomName = "Laboratory"
        localRoomSingleton.Current.ServerBroadcastPort = 13003
        localRoomSingleton.Current.ConnectionType = ConnectionTypes.UDP
        localRoomSingleton.saveRoomConfig()

        Using f As New formConfigurationRoom, dialogs As New DialogCatcher
            f.Show()
            Assert.Equal("Laboratory", f.tbRoomName.Text)
            f.tbRoomName.Text = "Laboratory 2"
            Raise(f, "btnSave_Click")
        End Using
        localRoomSingleton.Free()
        Assert.Equal("Laboratory 2", localRoomSingleton.Current.RoomName)
        Assert.Equal(13003, localRoomSingleton.Current.ServerBroadcastPort)
        Assert.Equal(ConnectionTypes.UDP, localRoomSingleton.Current.ConnectionType)
    End Sub

    ''' <summary>
    ''' A room exported as a full ZIP imports into another slot with its scripts and its
    ''' subfolders; an export to a place that cannot be written reports the failure.
    ''' </summary>
    <Fact>
    Public Sub RoomExportThenImport()
        Dim room As String = UseNewRoom(1)
        localRoomSingleton.saveRoomConfig()
        File.WriteAllText(room & "General.Start.ers", "SetMessage(""Welcome"")")
        File.WriteAllText(localRoomSingleton.Current.CurrentRoomPathML & "intro_ENG.txt", "x")
        Dim zip As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
        Using dialogs As New DialogCatcher
            Assert.True(CallShared(GetType(FileUtils), "SaveRoomFile", RoomExportStyles.Complete, zip))
            Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            Assert.True(FileUtils.UnZipRoomFolder(zip, target))
            Assert.Equal("SetMessage(""Welcome"")", File.ReadAllText(Path.Combine(target, "General.Start.ers")))
            Assert.True(File.Exists(Path.Combine(target, "MultiLanguageResources", "intro_ENG.txt")))

            Assert.False(CallShared(GetType(FileUtils), "SaveRoomFile", RoomExportStyles.Complete, "/proc/no/such/folder/x.zip"))
            Assert.True(dialogs.Saw("An error occured"))
        End Using
    End Sub
    ''' <summary>
    ''' "Start when Windows starts" writes the room's client start to the Run key, and a second
    ''' click takes it away again.
    ''' </summary>
    <Fact>
    Public Sub StartWithWindowsTogglesTheRunValue()
        UseNewRoom(2)
        localRoomSingleton.saveRoomConfig()
        Dim rk As String = "Brisazo_" & localRoomSingleton.Current.GUID.ToString
        Using f As New formConfigurationRoom, dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            f.Show()
            Assert.Equal("Start when Windows starts", f.btnAutoStart.Text)
            Raise(f, "btnAutoStart_Click")
            Dim run = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
            Assert.EndsWith("/CLIENT /SLOT;2", CStr(run.GetValue(rk)))
            Assert.Equal("Don't start when Windows starts", f.btnAutoStart.Text)
            Raise(f, "btnAutoStart_Click")
            Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").GetValue(rk))
        End Using
    End Sub
    ''' <summary>
    ''' A language added to the room gets its translations through formLanguageEditor, which lists
    ''' the room's texts and keeps what the user translates.
    ''' </summary>
    <Fact>
    Public Sub LanguageEditorKeepsTranslations()
        UseNewRoom(1)
        Dim rl As New roomLanguage With {.lang = languageUtils.findLanguageByString("Afrikaans"), .sortOrder = 1}
        localRoomSingleton.Current.SupportedLanguages.Add(rl)
        Using f As New formLanguageEditor
            f.prepareLanguage(rl)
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
