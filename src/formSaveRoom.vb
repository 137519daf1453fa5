''' <summary>
''' Lets the user pick how a room is exported. Each button stores its RoomExportStyles value in the
''' public chosenRoomExportStyle field and closes the form, so the caller reads that field after the
''' form closes. The Cancel button, or closing the form any other way, leaves the field at its
''' starting value, Cancel.
''' </summary>
Public Class formSaveRoom
  Public chosenRoomExportStyle As RoomExportStyles = RoomExportStyles.Cancel
  Private Sub btnComplete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnComplete.Click
    chosenRoomExportStyle = RoomExportStyles.Complete
    Me.Close()
  End Sub

  Private Sub btnExcludeMovies_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcludeMovies.Click
    chosenRoomExportStyle = RoomExportStyles.ExccludeMovies
    Me.Close()
  End Sub

  Private Sub btnScriptFilesOnly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScriptFilesOnly.Click
    chosenRoomExportStyle = RoomExportStyles.ScriptsOnly
    Me.Close()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub
End Class
