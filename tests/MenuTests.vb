''' <summary>
''' Runs the first-run form on an empty rooms folder and checks that it writes room 1's
''' SETTINGS.XML, which reloads with its default name and port 13001. The main menu then lists only
''' numbered folders: room 1 as DEMO and the empty folder 2 as ERROR, while notes is skipped. Moving
''' room 1 down moves its settings into folder 2 and leaves none in folder 1.
''' </summary>
Public Class MenuTests
    ''' <summary>formFirstRun creates room 1; the main menu lists numbered rooms (DEMO unlicensed, ERROR unreadable) and moves them.</summary>
    <Fact>
    Public Sub FirstRunCreatesRoomOneThatTheMainMenuListsAndMoves()
        Dim folder As String = UseNewRoomsFolder()
        Using f As New formFirstRun
            f.Show()
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "1", "SETTINGS.XML")))
        localRoomSingleton.Free()
        startupParametersSingleton.Current.Slot = 1
        Assert.Equal("Untitled room 1", localRoomSingleton.Current.RoomName)
        Assert.Equal(13001, localRoomSingleton.Current.ServerBroadcastPort)

        Directory.CreateDirectory(Path.Combine(folder, "2"))
        Directory.CreateDirectory(Path.Combine(folder, "notes"))
        Using f As New formMainMenu
            f.Show()
            Assert.Equal(2, f.GridEX1.RowCount)
            Dim rows = f.GridEX1.GetRows.ToDictionary(Function(r) CInt(r.Cells("slot").Value))
            Assert.Equal("DEMO", rows(1).Cells("license").Value)
            Assert.Equal("Untitled room 1", rows(1).Cells("name").Value)
            Assert.Equal("ERROR", rows(2).Cells("license").Value)

            f.GridEX1.MoveTo(rows(1))
            Raise(f, "tmMoveDown_Click")
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "2", "SETTINGS.XML")))
        Assert.False(File.Exists(Path.Combine(folder, "1", "SETTINGS.XML")))
    End Sub
End Class
