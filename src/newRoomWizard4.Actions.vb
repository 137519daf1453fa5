Imports System.IO.Compression
Imports System.IO

Partial Public Class newRoomWizard4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the row icon from the "Type" text. A null type becomes "NONE", and any unlisted type
    ''' leaves the cell image unchanged.
    ''' </summary>
    Private Sub GridEX1_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX1.FormattingRow

        ' Only record rows get icons; group headers and other row kinds pass through untouched.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            Dim type As String = "NONE"
            If e.Row.Cells("Type").Value IsNot Nothing Then type = e.Row.Cells("Type").Value
            Dim img As Image = Nothing
            ' The Case texts must match the typeNames strings written by reloadHints character for
            ' character. If an entry is renamed in one place only, that type silently loses its
            ' icon.
            Select Case type
                Case "Script" : img = My.Resources.workflow_24
                Case "Clue" : img = My.Resources.advertising_24
                Case "Timed event (timer)" : img = My.Resources.clock_24
                Case "Timed event (schedule)" : img = My.Resources.clockPlay_24
                Case "Timed event (every second)" : img = My.Resources.clock_24_seconds
                Case "Keypad entry" : img = My.Resources.calculator_24
                Case "Home automation" : img = My.Resources.home_24
            End Select
            If img IsNot Nothing Then e.Row.Cells("img").Image = img

            ' The category icon is handled apart from Type. A null cell passes an empty string to
            ' getClueCategoryImages, and a Nothing result leaves the catimg cell as it was.
            Dim grp As String = ""
            If e.Row.Cells("CategoryImage").Value IsNot Nothing Then grp = e.Row.Cells("CategoryImage").Value
            Dim catimg As Image = getClueCategoryImages(grp)
            If catimg IsNot Nothing Then e.Row.Cells("catimg").Image = catimg
        End If

    End Sub


    ''' <summary>
    ''' The dialog starts at the current colour. Cancel leaves the colour and the previews
    ''' unchanged.
    ''' </summary>
    Private Sub uBackColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uBackColor.MoreColorsButtonClick
        Dim cd As New ColorDialog
        cd.Color = uBackColor.SelectedColor
        If (cd.ShowDialog() = DialogResult.OK) Then
            uBackColor.SelectedColor = cd.Color
            refreshAllPreviews()
        End If
    End Sub

    ''' <summary>
    ''' Both pickers share one refresh path, so every preview redraws whenever either colour
    ''' changes.
    ''' </summary>
    Private Sub uFontColor_ColorPicker_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uFontColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub
    Private Sub uBackColor_ColorPicker_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uBackColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub

    ''' <summary>
    ''' The template is saved before the configuration dialog opens. The wizard is reset only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        ' Saving first means unsaved wizard edits are already stored if resetWizard runs after OK.
        saveRoomTemplate()
        ' closeHam is also called before leaving for the main menu, so both ways out of this
        ' screen release it first.
        closeHam()
        Dim configuration As New formConfigurationRoom
        Dim res As DialogResult = configuration.ShowDialog()
        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
        ' disposed here. The result was captured first, so it stays available.
        configuration.Dispose()
        ' Any result other than OK leaves the wizard as it was, with the template already saved.
        If res = DialogResult.OK Then resetWizard()
    End Sub


    ''' <summary>
    ''' The path is kept only if the file exists. Its folder becomes the starting directory for the
    ''' file dialogs.
    ''' </summary>
    Private Sub bMusicWaiting_Click(sender As Object, e As EventArgs) Handles bMusicWaiting.Click
        ' Cancel leaves the text box and the dialogs' start folders unchanged.
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If File.Exists(Me.ofdMusic.FileName) Then
                ' The folder is taken from the chosen path: for "C:\Music\wait.mp3" the folder
                ' passed is "C:\Music".
                ofdSetInitialDirectories(Path.GetDirectoryName(Me.ofdMusic.FileName))
                Me.eMusicWaiting.Text = Me.ofdMusic.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like every clear button in this file, it goes through the shared ClearFileFromTextbox
    ''' helper.
    ''' </summary>
    Private Sub bMusicWaitingClear_Click(sender As Object, e As EventArgs) Handles bMusicWaitingClear.Click
        ClearFileFromTextbox(eMusicWaiting)
    End Sub

    ''' <summary>
    ''' When stopSingleSoundsPlaying returns True, the click only stops playback and nothing new
    ''' starts.
    ''' </summary>
    Private Sub btnPlayAlertAudio_Click(sender As Object, e As EventArgs) Handles btnPlayAlertAudio.Click
        ' Because of this check, a click on any of the three play buttons acts as a stop while a
        ' single sound is playing.
        If stopSingleSoundsPlaying() Then Exit Sub
        ' The text may be a full path or a name relative to the room folder.
        Dim filename As String = eAlertSound.Text
        ' Text that is not an existing path is tried again, prefixed with the room folder.
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        ' CurrentRoomPath is joined by plain concatenation, so a bare file name resolves only when
        ' that path ends with a separator.
        If File.Exists(filename) Then
            ' Passed as "path;volume", e.g. "C:\a.mp3;80".
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nAlertSoundVolume.Value)
            ' The remaining arguments are the same fixed values in all three preview handlers.
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            ' The warning appears only when neither the raw text nor its room-folder form exists.
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the alert preview, using the waiting-music file and volume.
    ''' </summary>
    Private Sub btnPlayWaitingAudio_Click(sender As Object, e As EventArgs) Handles btnPlayWaitingAudio.Click
        If stopSingleSoundsPlaying() Then Exit Sub
        Dim filename As String = eMusicWaiting.Text
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        If File.Exists(filename) Then
            ' The volume comes from nMusicWaitingVolume, so a setting of 60 sends "path;60".
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nMusicWaitingVolume.Value)
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the alert preview, using the in-game music file and volume.
    ''' </summary>
    Private Sub btnPlayIngameAudio_Click(sender As Object, e As EventArgs) Handles btnPlayIngameAudio.Click
        If stopSingleSoundsPlaying() Then Exit Sub
        Dim filename As String = eMusicStart.Text
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        If File.Exists(filename) Then
            ' Here the volume comes from nMusicStartVolume instead.
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nMusicStartVolume.Value)
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' The room template is saved before returning to the main menu and exiting.
    ''' </summary>
    Private Sub btnMainMenu_Click(sender As Object, e As EventArgs) Handles btnMainMenu.Click
        ' The template is saved before StartRoom, so the next screen can see the current wizard
        ' state.
        saveRoomTemplate()
        closeHam()
        ' This flag makes newRoomWizard4_Closed skip its own StartRoom call, so the main menu is
        ' not started twice when this form closes during the exit.
        nextScreenStarted = True
        ' These are the same arguments the Closed handler uses when it starts the main menu
        ' itself.
        StartRoom("", "", True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' However the wizard closes, this process exits; the main menu is started unless a launch
    ''' button already started the next screen.
    ''' </summary>
    Private Sub newRoomWizard4_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If Not nextScreenStarted Then StartRoom("", "", True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Click fires after Checked has toggled. Checking sets 1440 minutes (24 × 60) only on Yes.
    ''' Unchecking always resets to 60.
    ''' </summary>
    Private Sub cbLoopTimer_Click(sender As Object, e As EventArgs) Handles cbLoopTimer.Click
        If cbLoopTimer.Checked Then
            If MessageBox.Show("Do you wish to cycle in a loop? (set minutes to 1400=full day)", $"Loop timer", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Answering No leaves the box checked and the minutes unchanged.
                Me.nMinutes1.Value = 1440
            End If
        Else
            ' The value is set to 60 without asking, even if another value had been typed earlier.
            Me.nMinutes1.Value = 60
        End If
    End Sub

    ''' <summary>
    ''' InitializeIntroMedia only sets fixed texts, so running it more than once for one switch
    ''' gives the same result.
    ''' </summary>
    Private Sub rbVideo_CheckedChanged(sender As Object, e As EventArgs) Handles rbVideo.CheckedChanged
        InitializeIntroMedia()
    End Sub

    Private Sub rbAudio_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudio.CheckedChanged
        InitializeIntroMedia()
    End Sub

    ''' <summary>
    ''' Both branches clear the chosen file, because the field holds either an audio or a video
    ''' file.
    ''' </summary>
    Private Sub InitializeIntroMedia()
        ' Only rbAudio decides the label. Any state where it is unchecked shows the video label.
        If rbAudio.Checked Then
            eIntroVideo.Text = ""
            lIntroMedia.Text = "Intro audio button:"
        Else
            eIntroVideo.Text = ""
            lIntroMedia.Text = "Intro video button:"
        End If
    End Sub


    ''' <summary>
    ''' Tag holds the image path. An empty tag or a missing file does nothing.
    ''' </summary>
    Private Sub pbPreviewImage1_Click(sender As Object, e As EventArgs) Handles pbPreviewImage1.Click
        ' In a VB string comparison a Nothing tag equals "", so an unset Tag is skipped as well.
        Dim filename As String = pbPreviewImage1.Tag
        If filename <> "" Then
            ' The file reaches FileUtils.Shell only after the existence check, so a stale path
            ' left in Tag does nothing.
            If File.Exists(filename) Then FileUtils.Shell(filename)
        End If
    End Sub

    Private Sub pbPreviewImage2_Click(sender As Object, e As EventArgs) Handles pbPreviewImage2.Click
        ' Same flow for the second preview box.
        Dim filename As String = pbPreviewImage2.Tag
        If filename <> "" Then
            If File.Exists(filename) Then FileUtils.Shell(filename)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the back-colour dialog, applied to the font colour.
    ''' </summary>
    Private Sub uFontColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uFontColor.MoreColorsButtonClick
        Dim cd As New ColorDialog
        cd.Color = uFontColor.SelectedColor
        If (cd.ShowDialog() = DialogResult.OK) Then
            uFontColor.SelectedColor = cd.Color
            refreshAllPreviews()
        End If
    End Sub

    Private Sub btnIngameVideo_Click(sender As Object, e As EventArgs) Handles btnIngameVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            ' As with the music picker, a file that does not exist leaves the text box and the
            ' start folders unchanged.
            If File.Exists(ofdVideo.FileName) Then
                ofdSetInitialDirectories(Path.GetDirectoryName(ofdVideo.FileName))
                tbIngameVideo.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    Private Sub bIntroVideoClear_Click(sender As Object, e As EventArgs) Handles bIntroVideoClear.Click
        ClearFileFromTextbox(eIntroVideo)
    End Sub

    Private Sub bAlertSoundClear_Click(sender As Object, e As EventArgs) Handles bAlertSoundClear.Click
        ClearFileFromTextbox(eAlertSound)
    End Sub

    ''' <summary>
    ''' The two background clears also empty their preview.
    ''' </summary>
    Private Sub bBackgroundIntroClear_Click(sender As Object, e As EventArgs) Handles bBackgroundIntroClear.Click
        ' Passing an empty path to peviewImage is what blanks the preview. The two background
        ' clears differ only in which text box and picture box they use.
        ClearFileFromTextbox(eBackgroundIntro)
        graphicsUtils.peviewImage(pbPreviewImage1, "")
    End Sub

    Private Sub bBackgroundStartClear_Click(sender As Object, e As EventArgs) Handles bBackgroundStartClear.Click
        ClearFileFromTextbox(eBackgroundStart)
        graphicsUtils.peviewImage(pbPreviewImage2, "")
    End Sub

    ''' <summary>
    ''' The remaining clear buttons only empty their text box, because none of them has a preview.
    ''' </summary>
    Private Sub bMusicStartClear_Click(sender As Object, e As EventArgs) Handles bMusicStartClear.Click
        ClearFileFromTextbox(eMusicStart)
    End Sub

    Private Sub btnIngameVideoClear_Click(sender As Object, e As EventArgs) Handles btnIngameVideoClear.Click
        ClearFileFromTextbox(tbIngameVideo)
    End Sub

    Private Sub bWinVideoClear_Click(sender As Object, e As EventArgs) Handles bWinVideoClear.Click
        ClearFileFromTextbox(eWinVideo)
    End Sub

    Private Sub bLoseVideoClear_Click(sender As Object, e As EventArgs) Handles bLoseVideoClear.Click
        ClearFileFromTextbox(eLoseVideo)
    End Sub

    ''' <summary>
    ''' ToggleManager's result alone decides the label: True shows connected, False shows closed.
    ''' </summary>
    Private Sub lHAMStatus_Click(sender As Object, e As EventArgs) Handles lHAMStatus.Click
        If hamSingleton.ToggleManager() Then
            lHAMStatus.Text = "Z-Wave connected."
            lHAMStatus.BackColor = Color.SteelBlue
        Else
            lHAMStatus.Text = "Z-Wave closed."
            lHAMStatus.BackColor = Color.Maroon
        End If
    End Sub

    Private Sub tsmAddHint_Click(sender As Object, e As EventArgs) Handles tsmAddHint.Click
        AddHint(True)
    End Sub

    ''' <summary>
    ''' Double-clicking the grid and the Edit menu item share this handler. Both act on the grid's
    ''' current row through selectedHint.
    ''' </summary>
    Private Sub GridEX1_DoubleClick(sender As Object, e As EventArgs) Handles GridEX1.DoubleClick, tsmEditHint.Click
        editAction()
    End Sub

    ''' <summary>
    ''' The delete button and its menu item likewise share one path.
    ''' </summary>
    Private Sub btnRemoveScript_Click(sender As Object, e As EventArgs) Handles btnRemoveScript.Click, tsmDeleteHint.Click
        removeAction()
    End Sub

    ''' <summary>
    ''' Rebuilds the actions grid from the template's actions, sorted by name. Clue-counter scripts
    ''' are left out, as in the script lists. The Type texts, by RoomHintTriggerTypes value, are the
    ''' ones GridEX1_FormattingRow reads; edit and delete find the action again through the GUID cell.
    ''' </summary>
    Private Sub reloadHints()
        ' The array is indexed by the numeric TriggerType, so its order must follow the
        ' RoomHintTriggerTypes values. For example, a TriggerType of 0 shows "Script".
        Dim typeNames() As String = {"Script", "Clue", "Timed event (timer)", "Timed event (every second)", "Timed event (schedule)", "Keypad entry", "Home automation"}
        ' The grid is always rebuilt whole, so a deleted action disappears without its row being
        ' removed separately.
        GridEX1.ClearItems()
        ' OrderBy is a stable sort, so actions with equal names keep their order from the list.
        For Each rh As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.OrderBy(Function(x) x.Name)
            ' These entries stay in roomHints but get no row, so they cannot be edited or deleted
            ' from this grid.
            If rh.ClueCounterScript Then Continue For
            Dim r As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem()
            ' The cell writes sit between BeginEdit and EndEdit, so the row takes all the values
            ' as one edit.
            r.BeginEdit()
            ' A TriggerType outside 0 to 6 leaves Type empty. FormattingRow then treats it as
            ' "NONE" and sets no icon.
            If rh.TriggerType >= 0 And rh.TriggerType < typeNames.Length Then r.Cells("Type").Value = typeNames(rh.TriggerType)
            r.Cells("Action").Value = rh.Title()
            r.Cells("Category").Value = rh.Category
            r.Cells("CategoryImage").Value = rh.CategoryImage
            ' The row holds only display text. This GUID is the sole link back to the action.
            r.Cells("GUID").Value = rh.rhGUID
            r.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing when there is no current row or when the current row is not a record, so
    ''' every caller checks for Nothing.
    ''' </summary>
    Private Function selectedHint() As roomHint
        Dim r As Janus.Windows.GridEX.GridEXRow = GridEX1.GetRow()
        If r Is Nothing OrElse r.RowType <> Janus.Windows.GridEX.RowType.Record Then Return Nothing
        ' The action itself is fetched from the room by GUID, not rebuilt from the row's cells.
        Return localRoomSingleton.Current.GetRhWithGUID(CStr(r.Cells("GUID").Value))
    End Function

    Private Sub editAction()
        Dim rh As roomHint = selectedHint()
        ' False marks a first opening rather than a restart after a script rebuild.
        If rh IsNot Nothing Then EditHint(rh, False)
    End Sub

    ''' <summary>
    ''' Deletes the action and its GUID-named script. The win / lose lists are refreshed before the
    ''' save, so an action chosen there falls back to "(no action)".
    ''' </summary>
    Private Sub removeAction()
        Dim rh As roomHint = selectedHint()
        ' With no selection, no question is asked and nothing changes.
        If rh Is Nothing Then Exit Sub
        If MessageBox.Show(String.Format("Delete action {0}", rh.Name), "Delete action", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' When removeHintWithGUID returns False, the lists and the saved template stay as they
            ' were.
            If localRoomSingleton.Current.removeHintWithGUID(rh.rhGUID, True) Then
                resetComboScriptsPostActionEdit()
                saveRoomTemplate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' "(no action)" is the placeholder entry in the combo boxes and maps to an empty stored value.
    ''' Any other text, such as "Sensor 4", passes through unchanged.
    ''' </summary>
    Private Function noAction(value As String) As String
        If value = "(no action)" Then Return ""
        Return value
    End Function

    ''' <summary>
    ''' A NumericUpDown throws on a value outside its range, so stored values are clamped to it.
    ''' </summary>
    Private Sub setNumber(n As NumericUpDown, value As Decimal)
        ' Example: with Minimum 0 and Maximum 59, a stored 75 shows as 59 and −3 shows as 0. On
        ' OK, the clamped value is written back to rh.
        n.Value = Math.Max(n.Minimum, Math.Min(n.Maximum, value))
    End Sub

    ''' <summary>
    ''' Loads the action into formActionWizard2 and copies every field back only on OK; the layout
    ''' objects go in as clones, so Cancel leaves rh unchanged. A new action is added to the room.
    ''' When the wizard closed to rebuild its script, it reopens on the saved action.
    ''' </summary>
    Private Sub EditHint(rh As roomHint, isRestarting As Boolean)
        ' These keys form control names and property names by concatenation. Their spelling must
        ' match both the checkbox names in formActionWizard2 and the TimedSchedule properties.
        Dim months() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Dim days() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
        Dim nw As New formActionWizard2
        Dim sc As TimedSchedule = rh.TimedTriggerSchedule
        With nw
            .rh = rh
            ' The same property is read again after the dialog closes, to decide whether to
            ' reopen.
            .RebuildAndRestartMyself = isRestarting
            .lblGUID.Text = "GUID: " & rh.rhGUID
            ' Tag keeps the bare GUID, while Text shows it after a "GUID: " prefix.
            .lblGUID.Tag = rh.rhGUID
            .tbName.Text = rh.Name
            .cbClueCategory.Text = rh.Category
            .cbSaTrackStatistics.Checked = rh.TrackStatistics
            .cbAutogenerateActionScript.Checked = rh.AutoGenerateScriptCode
            ' A counter value other than 0, 1 or 2 (e.g. "3;eq") leaves the list unselected and is kept.
            If IsNumeric(rh.ClueCounterChange) AndAlso rh.ClueCounterChange >= 0 AndAlso rh.ClueCounterChange < .cbClueCounterChange.Items.Count Then .cbClueCounterChange.SelectedIndex = CInt(rh.ClueCounterChange)

            ' Each radio gets a comparison result, so the one matching TriggerType is checked and
            ' the rest are cleared. A type with no radio leaves all six unchecked.
            .rbNone.Checked = rh.TriggerType = RoomHintTriggerTypes.None
            .rbManual.Checked = rh.TriggerType = RoomHintTriggerTypes.Manual
            .rbTimed.Checked = rh.TriggerType = RoomHintTriggerTypes.Timed
            .rbTimedSchedule.Checked = rh.TriggerType = RoomHintTriggerTypes.TimedSchedule
            .rbKeypad.Checked = rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
            .rbHAM.Checked = rh.TriggerType = RoomHintTriggerTypes.HomeAutomation
            ' Stored numbers go through setNumber so that a value outside a spinner's range cannot
            ' throw.
            setNumber(.nTimedAfter, rh.TimedTrigger)
            setNumber(.nTimedAfterSeconds, rh.TimedTriggerSeconds)
            ' One schedule radio is checked when the type is one of these three; otherwise all
            ' three stay unchecked.
            .rbScheduleOneTime.Checked = sc.TimedScheduleType = TimedScheduleTypes.OneTime
            .rbScheduleDateRange.Checked = sc.TimedScheduleType = TimedScheduleTypes.DateRange
            .rbScheduleMonthly.Checked = sc.TimedScheduleType = TimedScheduleTypes.Monthly
            ' Dates and times are assigned without clamping. A DateTimePicker throws when the
            ' value lies outside its MinDate and MaxDate.
            .dtScheduleStartDate.Value = sc.StartDate
            .dtScheduleEndDate.Value = sc.EndDate
            .dtScheduleStartTime.Value = sc.StartTime
            .dtScheduleEndTime.Value = sc.EndTime
            .cbScheduleRepeatEveryHour.Checked = sc.RepeatEveryHour
            ' cbScheduleMonthlyJan holds MonthlyRecurrenceJan, cbScheduleDailySun DailyRecurrenceSun, and so on.
            For Each m As String In months
                ' Find searches nested containers and takes the first match, so a checkbox name
                ' that does not exist throws. CallByName reads the property by late binding.
                CType(.Controls.Find("cbScheduleMonthly" & m, True)(0), CheckBox).Checked = CallByName(sc, "MonthlyRecurrence" & m, CallType.Get)
            Next
            For Each d As String In days
                CType(.Controls.Find("cbScheduleDaily" & d, True)(0), CheckBox).Checked = CallByName(sc, "DailyRecurrence" & d, CallType.Get)
            Next
            .tbKeypadCode.Text = rh.KeypadTrigger
            .cKeypadRemoveKeyAfterCorrectEntry.Checked = rh.KeypadRemoveKeyAfterCorrectEntry
            ' When the stored script is empty, the combo keeps its default selection; otherwise
            ' SelectedValue picks the entry with that value.
            If rh.KeypadTriggerIncorrectScript <> "" Then .cKeyPadFalse.SelectedValue = rh.KeypadTriggerIncorrectScript
            If rh.HomeAutomationTrigger <> "" Then .cHAMSensor.Text = rh.HomeAutomationTrigger
            ' This index, like the scene, print and end-game indexes, is assigned without a range
            ' check. A ComboBox throws for an index below −1 or at or past its item count.
            .cHAMSensorType.SelectedIndex = rh.HomeAutomationTriggerType

            .cbSceneClearScreen.SelectedIndex = rh.SceneClearScreen
            .cbSceneStopAudioVideo.Checked = rh.SceneStopAudioVideo
            .tbSceneBackground.Text = rh.SceneBackground
            .cbSceneFont.Checked = rh.SetSceneFont
            .tbSceneHeaderText.Text = rh.SceneHeaderText
            .tbSceneMessageText.Text = rh.MessageTextAction
            .tbSceneImage.Text = rh.ImageFileAction
            .cbSceneImageFullscreen.Checked = rh.FullScreenImageAction
            .btnSceneImageFlicker.Checked = rh.FlickeringImage
            setNumber(.nSceneImageFlickerDuration, rh.FlickeringImageInterval)
            .tbSceneAudio.Text = rh.AudioFileAction
            setNumber(.nSceneAudioVolume, rh.AudioVolumeAction)
            setNumber(.nSceneAudioChannel, rh.AudioChannelAction)
            .cbSceneAudioLoop.Checked = rh.AudioFileLoop
            .tbSceneVideo.Text = rh.VideoFileAction
            .cbSceneVideoLoop.Checked = rh.SceneVideoLoop
            .cbSceneVideoFullscreen.Checked = rh.SceneVideoFullscreen
            .cbChangeLocations.Checked = rh.ChangeLabelLocations

            .tbEmExternalMessage.Text = rh.BroadcastMessageTextAction
            .cbEmExternalMessageDevice.SelectedValue = rh.ExternalDeviceID
            .tbEmPrint.Text = rh.PrintFileAction
            .cbEmPrintLocation.SelectedIndex = rh.PrintFileActionLocation
            .tbEmAPICall.Text = rh.APICall
            .tbEmEmailAddress.Text = rh.EmailActionAddress
            .tbEmEmailSubject.Text = rh.EmailActionSubject
            .tbEmEmailMessage.Text = rh.EmailActionMessage
            .tbEmGMMessage.Text = rh.GMMessage
            If rh.HomeAutomationAction <> "" Then .cbEmHomeAutomationAction.Text = rh.HomeAutomationAction
            ' Only the upper bound is checked here. A stored value at or past Items.Count leaves
            ' the list's current selection.
            If rh.HomeAutomationActionType < .cbEmHomeAutomationActionType.Items.Count Then .cbEmHomeAutomationActionType.SelectedIndex = rh.HomeAutomationActionType

            setNumber(.nSaChangeTimer, rh.ChangeTimer)
            setNumber(.nSaChangeTimerSeconds, rh.ChangeTimerSeconds)
            setNumber(.nSaJumpToTimer, rh.JumpToTimer)
            .cbSaStrikeThroughClues.Checked = rh.StrikeThroughClues

            If rh.FollowUpScript <> "" Then .cbFollowUpAction.SelectedValue = rh.FollowUpScript
            setNumber(.nFollowUpAfterSeconds, rh.StopAfterSeconds)
            .cbFollowUpEndgameAction.SelectedIndex = rh.EndGameAction
            .cbFollowUpSubtimer.Checked = rh.FollowUpSubtimer

            .TriggerConditions = rh.TriggerConditions
            .SceneAudioLevels = rh.SceneAudioLevels
            .SetVariables = rh.SetVariables
            .FollowUpActionConditions = rh.FollowUpActionConditions
            .SceneFont = rh.SceneFont.Clone()
            .SceneHeaderObject = rh.SceneHeaderObject.Clone()
            .SceneTimerObject = rh.SceneTimerObject.Clone()
            .SceneMessageObject = rh.SceneMessageObject.Clone()
            .SceneImageObject = rh.SceneImageObject.Clone()
            .SceneVideoObject = rh.SceneVideoObject.Clone()
            .FollowUpSubtimerObject = rh.FollowUpSubtimerObject.Clone()
            ' PreloadForm runs only after every value above is in place, so whatever it builds
            ' sees the stored action.
            .PreloadForm()
        End With

        ' Any result other than OK returns here, before the action, the room list, the combos or
        ' the file are touched.
        If nw.ShowDialog() <> DialogResult.OK Then Exit Sub

        With nw
            rh.Name = .tbName.Text
            rh.Category = .cbClueCategory.Text
            rh.TrackStatistics = .cbSaTrackStatistics.Checked
            rh.AutoGenerateScriptCode = .cbAutogenerateActionScript.Checked
            ' The selected index becomes the stored value, so index 2 stores 2. With nothing
            ' selected, an unusual stored value survives the edit.
            If .cbClueCounterChange.SelectedIndex >= 0 Then rh.ClueCounterChange = .cbClueCounterChange.SelectedIndex

            ' With no trigger button checked (TimedEverySecond has none), the stored type stays.
            If .rbNone.Checked Then rh.TriggerType = RoomHintTriggerTypes.None
            If .rbManual.Checked Then rh.TriggerType = RoomHintTriggerTypes.Manual
            If .rbTimed.Checked Then rh.TriggerType = RoomHintTriggerTypes.Timed
            If .rbTimedSchedule.Checked Then rh.TriggerType = RoomHintTriggerTypes.TimedSchedule
            If .rbKeypad.Checked Then rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
            If .rbHAM.Checked Then rh.TriggerType = RoomHintTriggerTypes.HomeAutomation
            ' CInt converts the Decimal spinner values, rounding any fraction to the nearest
            ' integer, with halves going to even.
            rh.TimedTrigger = CInt(.nTimedAfter.Value)
            rh.TimedTriggerSeconds = CInt(.nTimedAfterSeconds.Value)
            ' As with the triggers, if no schedule radio is checked the old schedule type stays.
            If .rbScheduleOneTime.Checked Then sc.TimedScheduleType = TimedScheduleTypes.OneTime
            If .rbScheduleDateRange.Checked Then sc.TimedScheduleType = TimedScheduleTypes.DateRange
            If .rbScheduleMonthly.Checked Then sc.TimedScheduleType = TimedScheduleTypes.Monthly
            sc.StartDate = .dtScheduleStartDate.Value
            sc.EndDate = .dtScheduleEndDate.Value
            sc.StartTime = .dtScheduleStartTime.Value
            sc.EndTime = .dtScheduleEndTime.Value
            sc.RepeatEveryHour = .cbScheduleRepeatEveryHour.Checked
            For Each m As String In months
                ' The same names drive the write-back: the state of cbScheduleDailyMon goes to
                ' DailyRecurrenceMon through CallType.Let.
                CallByName(sc, "MonthlyRecurrence" & m, CallType.Let, CType(.Controls.Find("cbScheduleMonthly" & m, True)(0), CheckBox).Checked)
            Next
            For Each d As String In days
                CallByName(sc, "DailyRecurrence" & d, CallType.Let, CType(.Controls.Find("cbScheduleDaily" & d, True)(0), CheckBox).Checked)
            Next
            rh.KeypadTrigger = .tbKeypadCode.Text
            rh.KeypadRemoveKeyAfterCorrectEntry = .cKeypadRemoveKeyAfterCorrectEntry.Checked
            ' The selection is stored with no empty-value guard, while the load side skips an
            ' empty script.
            rh.KeypadTriggerIncorrectScript = CStr(.cKeyPadFalse.SelectedValue)
            ' The "(no action)" placeholder becomes an empty trigger.
            rh.HomeAutomationTrigger = noAction(.cHAMSensor.Text)
            If .cHAMSensorType.SelectedIndex >= 0 Then rh.HomeAutomationTriggerType = .cHAMSensorType.SelectedIndex

            ' Media files chosen outside the room folder are copied into it; the action keeps the
            ' bare file name.
            If .cbSceneClearScreen.SelectedIndex >= 0 Then rh.SceneClearScreen = .cbSceneClearScreen.SelectedIndex
            rh.SceneStopAudioVideo = .cbSceneStopAudioVideo.Checked
            rh.SceneBackground = ImportResource(.tbSceneBackground.Text)
            rh.SetSceneFont = .cbSceneFont.Checked
            rh.SceneHeaderText = .tbSceneHeaderText.Text
            rh.MessageTextAction = .tbSceneMessageText.Text
            rh.ImageFileAction = ImportResource(.tbSceneImage.Text)
            rh.FullScreenImageAction = .cbSceneImageFullscreen.Checked
            rh.FlickeringImage = .btnSceneImageFlicker.Checked
            rh.FlickeringImageInterval = CInt(.nSceneImageFlickerDuration.Value)
            rh.AudioFileAction = ImportResource(.tbSceneAudio.Text)
            rh.AudioVolumeAction = CInt(.nSceneAudioVolume.Value)
            rh.AudioChannelAction = CInt(.nSceneAudioChannel.Value)
            rh.AudioFileLoop = .cbSceneAudioLoop.Checked
            rh.VideoFileAction = ImportResource(.tbSceneVideo.Text)
            rh.SceneVideoLoop = .cbSceneVideoLoop.Checked
            rh.SceneVideoFullscreen = .cbSceneVideoFullscreen.Checked
            rh.ChangeLabelLocations = .cbChangeLocations.Checked

            rh.BroadcastMessageTextAction = .tbEmExternalMessage.Text
            ' The device id is taken only when a device is selected; otherwise the old id stays.
            If .cbEmExternalMessageDevice.SelectedValue IsNot Nothing Then rh.ExternalDeviceID = CInt(.cbEmExternalMessageDevice.SelectedValue)
            rh.PrintFileAction = ImportResource(.tbEmPrint.Text)
            If .cbEmPrintLocation.SelectedIndex >= 0 Then rh.PrintFileActionLocation = .cbEmPrintLocation.SelectedIndex
            rh.APICall = .tbEmAPICall.Text
            rh.EmailActionAddress = .tbEmEmailAddress.Text
            rh.EmailActionSubject = .tbEmEmailSubject.Text
            rh.EmailActionMessage = .tbEmEmailMessage.Text
            rh.GMMessage = .tbEmGMMessage.Text
            rh.HomeAutomationAction = noAction(.cbEmHomeAutomationAction.Text)
            If .cbEmHomeAutomationActionType.SelectedIndex >= 0 Then rh.HomeAutomationActionType = .cbEmHomeAutomationActionType.SelectedIndex

            rh.ChangeTimer = CInt(.nSaChangeTimer.Value)
            rh.ChangeTimerSeconds = CInt(.nSaChangeTimerSeconds.Value)
            rh.JumpToTimer = CInt(.nSaJumpToTimer.Value)
            rh.StrikeThroughClues = .cbSaStrikeThroughClues.Checked

            ' As with the incorrect-keypad script, the follow-up selection is stored with no
            ' guard.
            rh.FollowUpScript = CStr(.cbFollowUpAction.SelectedValue)
            rh.StopAfterSeconds = CInt(.nFollowUpAfterSeconds.Value)
            If .cbFollowUpEndgameAction.SelectedIndex >= 0 Then rh.EndGameAction = .cbFollowUpEndgameAction.SelectedIndex
            rh.FollowUpSubtimer = .cbFollowUpSubtimer.Checked

            ' The objects the form holds after OK replace those on rh. For the layout objects,
            ' these are the clones passed in on load, as edited in the wizard.
            rh.TriggerConditions = .TriggerConditions
            rh.SceneAudioLevels = .SceneAudioLevels
            rh.SetVariables = .SetVariables
            rh.FollowUpActionConditions = .FollowUpActionConditions
            rh.SceneFont = .SceneFont
            rh.SceneHeaderObject = .SceneHeaderObject
            rh.SceneTimerObject = .SceneTimerObject
            rh.SceneMessageObject = .SceneMessageObject
            rh.SceneImageObject = .SceneImageObject
            rh.SceneVideoObject = .SceneVideoObject
            rh.FollowUpSubtimerObject = .FollowUpSubtimerObject
        End With

        If localRoomSingleton.Current.GetRhWithGUID(rh.rhGUID) Is Nothing Then localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
        ' As in removeAction, the combos are refreshed before the save, so new or renamed actions
        ' appear in the script lists.
        resetComboScriptsPostActionEdit()
        saveRoomTemplate()
        ' The recursive call passes True and repeats for as long as each reopened wizard sets
        ' RebuildAndRestartMyself again. Each round saves before reopening.
        If nw.RebuildAndRestartMyself Then EditHint(rh, True)
    End Sub
End Class

