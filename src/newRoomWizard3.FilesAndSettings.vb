' Handles events for the room wizard's hint grid, media file fields, audio previews, color pickers
' and navigation. reloadHints fills the grid from the current room template. It writes each hint's
' trigger as a label string, which GridEX1_FormattingRow later matches to choose an icon. It also
' writes the hint's GUID into a hidden-style cell, which editAction and removeAction use to reach
' the roomHint object again. The main menu and configuration buttons first save the template and
' call closeHam, and only then leave the wizard or open another form.
Imports System.IO
Imports System.IO.Compression
Imports System.ServiceModel
Imports System.Windows.Forms.ToolStripSeparator
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports Brisazo.DataTableGridWrapper

Partial Public Class newRoomWizard3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every row from scratch, sorted by hint Name, so code that changes the template's
    ''' hint list only needs to call this afterwards.
    ''' </summary>
    Private Sub reloadHints()
        GridEX1.ClearItems()

        For Each rh As roomHint In (From p In localRoomSingleton.Current().RoomTemplate.roomHints Order By p.Name)

            ' All cells are filled between BeginEdit and EndEdit, so each row is committed once
            ' with its full set of values.
            Dim r As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem
            r.BeginEdit()

            ' Defaults to Action, so any trigger type not listed below also shows as Action.
            ' Manual is shown as Clue.
            Dim TriggerType As String = "Action"
            Select Case rh.TriggerType
                Case RoomHintTriggerTypes.HomeAutomation
                    TriggerType = "HomeAutomation"
                Case RoomHintTriggerTypes.KeypadEntry
                    TriggerType = "KeypadEntry"
                Case RoomHintTriggerTypes.Manual
                    TriggerType = "Clue"
                Case RoomHintTriggerTypes.None
                    TriggerType = "Action"
                Case RoomHintTriggerTypes.Timed
                    TriggerType = "Timed"
            End Select
            ' GridEX1_FormattingRow compares these labels after upper-casing them, so a label
            ' changed here must also be changed there.
            r.Cells("Type").Value = TriggerType
            ' Only timed hints fill the Time cell; for all other types it is left unset.
            If TriggerType = "Timed" Then r.Cells("Time").Value = CStr(rh.TimedTrigger)
            r.Cells("CategoryImage").Value = rh.CategoryImage
            r.Cells("Category").Value = rh.Category
            r.Cells("Action").Value = rh.Name
            ' This cell links the row back to its roomHint; editAction and removeAction read it to
            ' find or delete the hint.
            r.Cells("GUID").Value = rh.rhGUID
            r.EndEdit()
        Next
    End Sub



#Region "Wroom Files"


    ''' <summary>
    ''' The path is accepted only if the chosen file exists; on cancel or a missing file the textbox
    ''' keeps its old value.
    ''' </summary>
    Private Sub btnIngameVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIngameVideo.Click
        If ofdVideo.ShowDialog = Windows.Forms.DialogResult.OK Then
            If File.Exists(ofdVideo.FileName) Then
                tbIngameVideo.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    Private Sub bIntroVideoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bIntroVideoClear.Click
        fileUtils.clearFileFromTextbox(eIntroVideo)
    End Sub

    Private Sub bAlertSoundClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAlertSoundClear.Click
        fileUtils.clearFileFromTextbox(eAlertSound)
    End Sub

    Private Sub bBackgroundIntroClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBackgroundIntroClear.Click
        ' Besides clearing the path, passes an empty file name to the preview box so the old image
        ' is no longer shown.
        fileUtils.clearFileFromTextbox(eBackgroundIntro)
        graphicsUtils.peviewImage(pbPreviewImage1, "")
    End Sub

    Private Sub bBackgroundStartClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBackgroundStartClear.Click
        fileUtils.clearFileFromTextbox(eBackgroundStart)
        graphicsUtils.peviewImage(pbPreviewImage2, "")
    End Sub

    Private Sub bMusicStartClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMusicStartClear.Click
        fileUtils.clearFileFromTextbox(eMusicStart)
    End Sub

    Private Sub btnIngameVideoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIngameVideoClear.Click
        fileUtils.clearFileFromTextbox(tbIngameVideo)
    End Sub

    Private Sub bWinVideoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bWinVideoClear.Click
        fileUtils.clearFileFromTextbox(eWinVideo)
    End Sub

    Private Sub bLoseVideoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLoseVideoClear.Click
        fileUtils.clearFileFromTextbox(eLoseVideo)
    End Sub

#End Region

#Region "Script interface"

    Private Sub tsmAddHint_Click(sender As Object, e As EventArgs) Handles tsmAddHint.Click
        AddHint()
    End Sub

    Private Sub tsmEditHint_Click(sender As Object, e As EventArgs) Handles tsmEditHint.Click
        editAction()
    End Sub

    Private Sub tsmDeleteHint_Click(sender As Object, e As EventArgs) Handles tsmDeleteHint.Click
        removeAction()
    End Sub

#End Region

#Region "Toon Instellingen Window"


    ''' <summary>
    ''' Each click toggles the manager, and the label reflects the result of ToggleManager: True
    ''' shows the connected text on blue, False the closed text on maroon.
    ''' </summary>
    Private Sub lHAMStatus_Click(sender As Object, e As EventArgs) Handles lHAMStatus.Click
        'proberen te verbinden, als Z-Stick zeggen dat het verbonden is, anders zeggen dat het verbroken is
        If hamSingleton.ToggleManager() Then
            lHAMStatus.Text = "Z-Wave connected."
            lHAMStatus.BackColor = Color.SteelBlue
        Else
            lHAMStatus.Text = "Z-Wave closed."
            lHAMStatus.BackColor = Color.Maroon

        End If
    End Sub

#End Region

#Region "Autostart en actions overzicht"


    Private Sub GridEX1_DoubleClick(sender As Object, e As EventArgs) Handles GridEX1.DoubleClick
        editAction()
    End Sub

    ''' <summary>
    ''' Acts only on the current row, and only when its RowType equals 0; otherwise it returns
    ''' without doing anything.
    ''' </summary>
    Private Sub editAction()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        If GridEX1.GetRow.RowType <> 0 Then Exit Sub
        ' The GUID is upper-cased before lookup, so GetRhWithGUID always receives the upper-case
        ' form, whatever case the cell holds.
        Dim tempGUID As String = CType(GridEX1.GetRow().Cells("GUID").Value, String).ToUpper()
        Dim rh As roomHint = GetRhWithGUID(tempGUID)
        If rh IsNot Nothing Then
            ' A GUID with no matching hint does nothing. The False argument is passed unchanged to
            ' EditHint.
            EditHint(rh, False)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same row guard as editAction, then asks for confirmation, showing the action name
    ''' upper-cased.
    ''' </summary>
    Private Sub removeAction()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        If GridEX1.GetRow.RowType <> 0 Then Exit Sub
        Dim tempAction As String = CType(GridEX1.GetRow().Cells("Action").Value, String).ToUpper()
        If MessageBox.Show(String.Format("Delete action {0}", tempAction), "Delete action", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim tempGUID As String = CType(GridEX1.GetRow().Cells("GUID").Value, String).ToUpper()
            ' The grid is reloaded only when removeHintWithGUID returns True, so a failed delete
            ' leaves the rows as they were.
            If removeHintWithGUID(tempGUID) Then reloadHints()
        End If
    End Sub

    ''' <summary>
    ''' Runs as each row is formatted. Only Record rows get images: a type icon chosen from the Type
    ''' cell and a category icon looked up from the CategoryImage cell.
    ''' </summary>
    Private Sub GridEX1_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX1.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            ' A missing Type value becomes NONE, which matches no case below, so no type image is
            ' assigned.
            Dim clueGroup As String = "NONE"
            If e.Row.Cells("Type").Value IsNot Nothing Then clueGroup = CType(e.Row.Cells("Type").Value, String)
            Dim clueImage As System.Drawing.Image = Nothing

            ' For example, reloadHints writes Clue for a Manual hint; that becomes CLUE here and
            ' selects the advertising icon.
            Select Case clueGroup.ToUpper()
                Case "ACTION"
                    clueImage = My.Resources.workflow_24
                Case "CLUE"
                    clueImage = My.Resources.advertising_24
                Case "TIMED"
                    clueImage = My.Resources.clock_24
                Case "KEYPADENTRY"
                    clueImage = My.Resources.calculator_24
                Case "HOMEAUTOMATION"
                    clueImage = My.Resources.home_24
            End Select

            If clueImage IsNot Nothing Then e.Row.Cells("img").Image = clueImage

            Dim categoryImageString As String = ""
            If e.Row.Cells("CategoryImage").Value IsNot Nothing Then categoryImageString = CType(e.Row.Cells("CategoryImage").Value, String)

            ' An empty string is passed when the cell has no value, and the catimg cell is set
            ' only when the lookup returns an image.
            Dim categoryImage As System.Drawing.Image = reslib.getClueCategoryImages(categoryImageString)

            If Not categoryImage Is Nothing Then
                e.Row.Cells("catimg").Image = categoryImage
            End If

        End If
    End Sub

#End Region

#Region "Webcams: camera's en settings"


    ''' <summary>
    ''' Opens the full color dialog, starting from the current color. Only OK writes the new color
    ''' back and redraws the previews.
    ''' </summary>
    Private Sub uFontColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uFontColor.MoreColorsButtonClick
        Dim ccd As ColorDialog = New ColorDialog
        ccd.Color = uFontColor.SelectedColor

        If (ccd.ShowDialog() = DialogResult.OK) Then
            uFontColor.SelectedColor = ccd.Color
            refreshAllPreviews()
        End If
    End Sub

    Private Sub uBackColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uBackColor.MoreColorsButtonClick
        Dim ccd As ColorDialog = New ColorDialog
        ccd.Color = uBackColor.SelectedColor

        If (ccd.ShowDialog() = DialogResult.OK) Then
            uBackColor.SelectedColor = ccd.Color
            refreshAllPreviews()
        End If
    End Sub

    ''' <summary>
    ''' Changes made directly in the pickers redraw all previews as well.
    ''' </summary>
    Private Sub uFontColor_ColorPicker_SelectedColorChanged(sender As Object, e As EventArgs) Handles uFontColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub

    Private Sub uBackColor_ColorPicker_SelectedColorChanged(sender As Object, e As EventArgs) Handles uBackColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub

#End Region

    ''' <summary>
    ''' The template is saved and closeHam is called before the configuration form opens. After that
    ''' form closes and is disposed, resetWizard runs.
    ''' </summary>
    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        saveRoomTemplate()
        closeHam()
        Dim newForm As New formConfigurationRoom
        newForm.ShowDialog()
        newForm.Dispose()
        resetWizard()
    End Sub


    Private Sub bMusicWaiting_Click(sender As Object, e As EventArgs) Handles bMusicWaiting.Click
        If ofdMusic.ShowDialog = Windows.Forms.DialogResult.OK Then
            If File.Exists(ofdMusic.FileName) Then
                eMusicWaiting.Text = ofdMusic.FileName
            End If
        End If
    End Sub

    Private Sub bMusicWaitingClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMusicWaitingClear.Click
        fileUtils.clearFileFromTextbox(eMusicWaiting)
    End Sub

    Private Sub btnPlayAlertAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayAlertAudio.Click

        ' When stopSingleSoundsPlaying returns True the handler exits without playing, so clicking
        ' while a sound plays acts as a stop.
        If mediaUtils.stopSingleSoundsPlaying() Then Exit Sub
        Dim filename1 As String = eAlertSound.Text
        ' A path not found as given is retried with CurrentRoomPath prefixed, e.g. alert.wav
        ' becomes the room path followed by alert.wav.
        If Not File.Exists(filename1) Then filename1 = localRoomSingleton.Current().CurrentRoomPath() & filename1

        If File.Exists(filename1) Then
            ' Path and volume travel as one semicolon-joined string, e.g. C:\room\alert.wav with
            ' volume 80 becomes C:\room\alert.wav;80.
            Dim soundValue As String = String.Format("{0}{1}{2}", filename1, ";"c, nAlertSoundVolume.Value)
            mediaUtils.PlayBackgroundSoundFileOnce(soundValue, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Same stop-or-play flow as the alert preview, using the waiting music path and its own
    ''' volume.
    ''' </summary>
    Private Sub btnPlayWaitingAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayWaitingAudio.Click

        If mediaUtils.stopSingleSoundsPlaying() Then Exit Sub
        Dim filename1 As String = eMusicWaiting.Text
        If Not File.Exists(filename1) Then filename1 = localRoomSingleton.Current().CurrentRoomPath() & filename1

        If File.Exists(filename1) Then
            Dim soundValue As String = String.Format("{0}{1}{2}", filename1, ";"c, nMusicWaitingVolume.Value)
            mediaUtils.PlayBackgroundSoundFileOnce(soundValue, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Follows the alert preview steps with the eMusicStart path and nMusicStartVolume.
    ''' </summary>
    Private Sub btnPlayIngameAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayIngameAudio.Click

        If mediaUtils.stopSingleSoundsPlaying() Then Exit Sub
        Dim filename1 As String = eMusicStart.Text
        If Not File.Exists(filename1) Then filename1 = localRoomSingleton.Current().CurrentRoomPath() & filename1
        If File.Exists(filename1) Then
            Dim soundValue As String = String.Format("{0}{1}{2}", filename1, ";"c, nMusicStartVolume.Value)
            mediaUtils.PlayBackgroundSoundFileOnce(soundValue, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Removes the Closed handler first, so that when Application.Exit closes this form,
    ''' newRoomWizard3_Closed does not make a second startRoom call.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        saveRoomTemplate()
        closeHam()
        RemoveHandler Me.Closed, AddressOf newRoomWizard3_Closed
        fileUtils.startRoom("", "", True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Closing the form in any other way also starts the room with the same arguments and exits the
    ''' application, without saving the template.
    ''' </summary>
    Private Sub newRoomWizard3_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        fileUtils.startRoom("", "", True)
        Application.Exit()
    End Sub

End Class
