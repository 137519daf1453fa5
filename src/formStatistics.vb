' Loads KPI totals, session records and per-session script values from kpiSingleton into three
' Janus grids, and lets the user export them, open a trends report or wipe the statistics. Loading
' the form and clearing statistics both go through reloadAllData, which rereads the KPI file
' before refilling every grid. Exports and the trends report are handed to kpiSingleton and
' reportUtils and do not read the grids. F1 opens the help file.
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

Public Class formStatistics
    Private Sub formStatistics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reloadAllData()
    End Sub
    Private Sub formStatistics_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only F1 is handled here; every other key is left alone.
        If e.KeyCode = Keys.F1 Then FileUtils.LoadHelpFile()
    End Sub
    Private Sub btnClearStatistics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearStatistics.Click
        ' The KPI file is removed only when the user answers Yes; closing the box or choosing No
        ' changes nothing.
        Dim response As DialogResult = MessageBox.Show("PERMANENTLY remove statistics?", "Tabula rasa", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If response = DialogResult.Yes Then
            kpiSingleton.removeKpiFile()
            ' Reloading after removal refills the grids from the now-absent file, so they stop
            ' showing the deleted figures.
            reloadAllData()
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        exportSessions()
    End Sub
    Private Sub btnStatsExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatsExportToExcel.Click
        exportSessions()
    End Sub
    Private Sub ExportscriptsToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        exportScripts()
    End Sub
    Private Sub btnExportScriptDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportScriptDetails.Click
        exportScripts()
    End Sub
    ''' <summary>
    ''' Button and menu handlers share these wrappers so each export has one entry point; script
    ''' details are exported through exportCounters.
    ''' </summary>
    Private Sub exportSessions()
        kpiSingleton.exportSessions()
    End Sub
    Private Sub exportScripts()
        kpiSingleton.exportCounters()
    End Sub
    Private Sub reloadAllData()
        ' The file must be reread first because the three loaders below only read
        ' kpiSingleton.Current and never reload it themselves.
        kpiSingleton.reloadKpiFile()
        loadStatisticsData()
        loadSessionsData()
        loadScriptsData()
    End Sub
    Private Sub loadStatisticsData()
        Dim row As GridEXRow
        ' Clearing before adding keeps repeated reloads from stacking duplicate rows.
        Me.geStatistics.ClearItems()
        For Each v As kpiLine In kpiSingleton.Current.getKpiCollection()
            row = Me.geStatistics.AddItem()
            ' Cell writes are wrapped in BeginEdit and EndEdit so each row is committed as one
            ' edit.
            row.BeginEdit()
            row.Cells.Item("KPI").Value = v.name
            row.Cells.Item("Total").Value = v.totalValue
            row.Cells.Item("PreviousMonth").Value = v.lastMonthValue
            row.Cells.Item("ThisMonth").Value = v.thisMonthValue
            row.Cells.Item("Difference").Value = v.difference
            row.EndEdit()
        Next
    End Sub
    Private Sub geStatistics_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles geStatistics.FormattingRow
        ' Only data records are coloured; other row types such as group headers keep the default
        ' style.
        If e.Row.RowType = RowType.Record Then
            Dim colName As String = "Difference"
            ' A row with an empty Difference keeps its default colour; otherwise zero and gains
            ' such as 3 turn dark green, and losses such as -2.5 turn red.
            If e.Row.Cells.Item(colName).Value IsNot Nothing Then
                Dim value As Double = CDbl(e.Row.Cells.Item(colName).Value)
                If value >= 0 Then
                    ' Set the formatting properties on the specified cell 
                    Dim cellstyle As New GridEXFormatStyle()
                    cellstyle.ForeColor = Color.DarkGreen
                    e.Row.Cells.Item(colName).FormatStyle = cellstyle
                Else
                    ' Set the formatting properties on the specified cell 
                    Dim cellstyle As New GridEXFormatStyle()
                    cellstyle.ForeColor = Color.Red
                    e.Row.Cells.Item(colName).FormatStyle = cellstyle
                End If
            End If
        End If
    End Sub
    Private Sub loadSessionsData()
        Dim row As GridEXRow
        Me.geSessions.ClearItems()
        For Each v As sessionRecord In kpiSingleton.Current.sessionRecordItems
            row = Me.geSessions.AddItem()
            row.BeginEdit()
            row.Cells.Item("ID").Value = v.ID
            row.Cells.Item("recordCreated").Value = v.recordCreated
            row.Cells.Item("recordLastModified").Value = v.recordLastModified
            ' The GUID is stored as text rather than as a Guid value.
            row.Cells.Item("roomGUID").Value = v.roomGUID.ToString()
            row.Cells.Item("roomName").Value = v.roomName
            row.Cells.Item("numberOfPlayers").Value = v.numberOfPlayers
            row.Cells.Item("roomStartTime").Value = v.roomStartTime
            row.Cells.Item("roomStopTime").Value = v.roomStopTime
            ' Elapsed minutes come from the record's own method on every load rather than from a
            ' stored field.
            row.Cells.Item("MinutesElapsed").Value = v.roomElapsedMinutes()
            ' The session result is shown as converted by utils.getRoomResult, while the scripts
            ' grid shows roomResult unconverted.
            row.Cells.Item("SessionResult").Value = utils.getRoomResult(v.roomResult)
            row.Cells.Item("customValue1").Value = v.customValue1
            row.Cells.Item("customValue2").Value = v.customValue2
            row.Cells.Item("customValue3").Value = v.customValue3
            row.Cells.Item("customValue4").Value = v.customValue4
            row.Cells.Item("customValue5").Value = v.customValue5
            row.Cells.Item("customValue6").Value = v.customValue6
            row.Cells.Item("customValue7").Value = v.customValue7
            row.Cells.Item("customValue8").Value = v.customValue8
            row.Cells.Item("customValue9").Value = v.customValue9
            row.EndEdit()
        Next
    End Sub
    Private Sub loadScriptsData()
        Dim row As GridEXRow
        Me.geScripts.ClearItems()
        For Each v As sessionValueLine In kpiSingleton.Current.getSessionValueCollection()
            row = Me.geScripts.AddItem()
            row.BeginEdit()
            row.Cells.Item("gameID").Value = v.gameID
            row.Cells.Item("roomGUID").Value = v.roomGUID
            row.Cells.Item("roomName").Value = v.roomName
            row.Cells.Item("gameDate").Value = v.gameDate
            row.Cells.Item("roomResult").Value = v.roomResult
            row.Cells.Item("valueName").Value = v.valueName
            row.Cells.Item("value").Value = v.value
            row.EndEdit()
        Next
    End Sub
    Private Sub btnStatsTrends_Click(sender As Object, e As EventArgs) Handles btnStatsTrends.Click
        ' The report template is looked up next to the executable, with the directory passed
        ' through FileUtils.Slash before the file name is appended.
        Dim repReferenceFile As String = FileUtils.Slash(IO.Path.GetDirectoryName(Application.ExecutablePath)) + "ersTrends.mrt"
        ' The report is fed a dataset built by kpiSingleton, not the rows currently shown in the
        ' grids.
        reportUtils.ShowReport(repReferenceFile, kpiSingleton.getKpiDataSet())
    End Sub
End Class
