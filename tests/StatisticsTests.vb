Public Class StatisticsTests
    ''' <summary>
    ''' A game played through kpiSingleton shows in formStatistics with its full length (an hour
    ''' counts 60 minutes), goes into the CSV export, and "clear" empties the statistics.
    ''' </summary>
    <Fact>
    Public Sub SessionsShowExportAndClear()
        UseNewRoom(1)
        kpiSingleton.reloadKpiFile()
        Dim r As sessionRecord = kpiSingleton.startRoomSession(kpiSingleton.newRoomSession())
        r.roomStartTime = Now.AddMinutes(-75)
        kpiSingleton.IncreaseScriptCountStats(r, "script-1")
        kpiSingleton.finishRoomSession(r, sessionRoomResult.Win)

        Using f As New formStatistics, dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            f.Show()
            Assert.Equal(1, f.geSessions.RowCount)
            Assert.Equal(75, CInt(f.geSessions.GetRows()(0).Cells("MinutesElapsed").Value))
            Dim csv = CType(CallShared(GetType(kpiSingleton), "getKpiList"), List(Of String))
            Assert.Equal(2, csv.Count)
            Assert.Contains(r.ID, csv(1))

            Raise(f, "btnClearStatistics_Click")
            Assert.True(dialogs.Saw("Tabula rasa"))
            Assert.Equal(0, f.geSessions.RowCount)
        End Using
        Assert.False(File.Exists(kpiSingleton.getFileName()))
    End Sub

    ''' <summary>
    ''' Each room's server keeps its own copy of SESSIONS.XML: a save keeps the game another
    ''' server wrote there meanwhile.
    ''' </summary>
    <Fact>
    Public Sub SaveKeepsAnotherServersGames()
        UseNewRoom(1)
        kpiSingleton.reloadKpiFile()
        Dim r As sessionRecord = kpiSingleton.startRoomSession(Nothing)
        Dim other As New sessionRecords
        other.sessionRecordItems.Add(New sessionRecord(Guid.NewGuid, "Other room"))
        Using w As New StreamWriter(kpiSingleton.getFileName())
            Call New Xml.Serialization.XmlSerializer(GetType(sessionRecords)).Serialize(w, other)
        End Using

        kpiSingleton.finishRoomSession(r, sessionRoomResult.Win)
        kpiSingleton.reloadKpiFile()
        Assert.Contains(kpiSingleton.Current.sessionRecordItems, Function(x) x.roomName = "Other room")
        Assert.Contains(kpiSingleton.Current.sessionRecordItems, Function(x) x.ID = r.ID And x.roomResult = sessionRoomResult.Win)
    End Sub
End Class
