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
End Class
