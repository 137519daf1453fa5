''' <summary>
''' Tests the statistics path end to end: one room session is started, backdated, given a hint
''' counter and finished beside a second unfinished record; the stored file is edited on disk, then
''' saved and reloaded; the form's grid, both CSV exports and the clear button are then checked.
''' </summary>
Public Class StatisticsTests
    ''' <summary>A game's save keeps another server's; formStatistics shows (75 minutes), exports and clears them.</summary>
    <Fact>
    Public Sub SessionsShowExportAndClear()
        UseNewRoom(1)
        kpiSingleton.reloadKpiFile()
        Dim r As sessionRecord = kpiSingleton.startRoomSession(Nothing)
        ' Backdating the start by 75 minutes is what makes MinutesElapsed read 75 below.
        r.roomStartTime = Now.AddMinutes(-75)
        r.roomName = "Lab, east"
        Dim clue As New roomHint With {.Name = "Clue"}
        ' The hint is added to the room template before its GUID is counted.
        localRoomSingleton.Current.RoomTemplate.roomHints.Add(clue)
        kpiSingleton.IncreaseScriptCountStats(r, clue.rhGUID)
        kpiSingleton.Current.sessionRecordItems.Add(New sessionRecord(Guid.NewGuid, "Other room, annex"))
        kpiSingleton.finishRoomSession(r, sessionRoomResult.Win)
        ' This edits the stored text directly, turning each "Unfinished" into "Lose".
        File.WriteAllText(kpiSingleton.getFileName(), File.ReadAllText(kpiSingleton.getFileName()).Replace("Unfinished", "Lose"))
        kpiSingleton.saveKpiFile()
        kpiSingleton.reloadKpiFile()
        Assert.Contains(kpiSingleton.Current.sessionRecordItems, Function(x) x.roomName = "Other room, annex" And x.roomResult = sessionRoomResult.Lose)
        Assert.Contains(kpiSingleton.Current.sessionRecordItems, Function(x) x.ID = r.ID And x.roomResult = sessionRoomResult.Win)

        ' DialogCatcher answers Yes to every modal dialog, so the clear confirmation goes ahead
        ' unattended.
        Using f As New formStatistics, dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            f.Show()
            Assert.Equal(2, f.geSessions.RowCount)
            Assert.Equal(75, CInt(f.geSessions.GetRows().Single(Function(x) CStr(x.Cells("ID").Value) = r.ID).Cells("MinutesElapsed").Value))
            Dim csv As List(Of String) = CallShared(GetType(kpiSingleton), "getKpiList")
            Assert.Equal(3, csv.Count)
            Assert.Contains(csv, Function(l) l.Contains(r.ID))
            ' The quotes in the match check that a name containing a comma stays one CSV field.
            Assert.Contains(csv, Function(l) l.Contains(",""Other room, annex"","))
            csv = CallShared(GetType(kpiSingleton), "getCounterList")
            Assert.Contains(csv, Function(l) l.Contains(",""Lab, east"","))

            Raise(f, "btnClearStatistics_Click")
            Assert.True(dialogs.Saw("Tabula rasa"))
            Assert.Equal(0, f.geSessions.RowCount)
        End Using
        ' This is checked after the form and the dialog watcher are disposed.
        Assert.False(File.Exists(kpiSingleton.getFileName()))
    End Sub
End Class
