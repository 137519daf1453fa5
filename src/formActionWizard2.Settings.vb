' The settings part of an action-editing wizard form: it holds the scene, button, variable and
' follow-up data being edited as public properties and keeps the trigger, schedule, font and media
' controls consistent with one another. The constructor fills combo boxes, the home-automation
' controls and side lists. A caller then sets the properties and calls PreloadForm, which sets
' panel visibility, loads images and font data, and loads either all actions or, on the rebuild
' path, only the new script. Font settings flow from the label objects into the pickers in
' loadFontDatas and are previewed by updateFontPreview against the room template's font whenever a
' picker changes. saveFontDatas writes them back when the user saves. The schedule radio buttons
' and checkboxes all route through UpdateScheduledEnabledLogic, date and time pickers are
' corrected when they are validated, and browsing for a file updates one shared starting folder
' for every file dialog.
Partial Public Class formActionWizard2
    Inherits System.Windows.Forms.Form

    Public Property TriggerConditions As List(Of TriggerCondition)
    Public Property SceneAudioLevels As List(Of AudioLevelInstruction)
    ''' <summary>
    ''' SceneFont, SceneHeaderObject, SceneMessageObject and FollowUpSubtimerObject are read
    ''' directly by loadFontDatas during PreloadForm and written by saveFontDatas on save, so they
    ''' must already be assigned before either runs.
    ''' </summary>
    Public Property SceneFont As localRoomLayoutLabelObject
    Public Property SceneHeaderObject As localRoomLayoutLabelObject
    Public Property SceneTimerObject As localRoomLayoutLabelObject
    Public Property SceneMessageObject As localRoomLayoutLabelObject
    Public Property SceneImageObject As localRoomLayoutLabelObject
    Public Property SceneVideoObject As localRoomLayoutLabelObject

    Public Property Buttons As List(Of clientButton)
    Public Property SetVariables As List(Of VariableInstruction)
    Public Property FollowUpSubtimerObject As localRoomLayoutLabelObject
    Public Property FollowUpActionConditions As List(Of TriggerCondition)

    ''' <summary>
    ''' Set by the caller before PreloadForm to take the restart path; PreloadForm resets it to
    ''' False at the end of every call, so it only affects one preload.
    ''' </summary>
    Public RebuildAndRestartMyself As Boolean = False
    ''' <summary>
    ''' True only while PreloadForm selects UiTabPage3 on the restart path, and False at all other
    ''' times.
    ''' </summary>
    Private isRestarting As Boolean = False
    ''' <summary>
    ''' Updated by ofdSetInitialDirectories whenever a folder is chosen, and stays empty until then.
    ''' </summary>
    Private lastChosenInitialDirectory As String = ""

    ''' <summary>
    ''' Written only by updateFontPreview and read by the sample label's Paint handler, so the
    ''' shadow follows the most recent preview decision rather than the checkbox directly.
    ''' </summary>
    Private Property fontpreviewShadow As Boolean = False

    ''' <summary>
    ''' The two home-automation lists get a "(no action)" entry before openHAMControls runs, so they
    ''' are never empty when the controls are opened.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        fillComboWithScripts(cKeyPadFalse)
        fillComboWithScripts(cbFollowUpAction)

        cHAMSensor.Items.Add("(no action)")
        cbEmHomeAutomationAction.Items.Add("(no action)")

        Dim HAMEnabled As Boolean = localRoomSingleton.Current.EnableHAM
        ' HAM controls are opened only when both the room setting and the active HAM singleton
        ' agree; either one being off disables them.
        If Not hamSingleton.Active Then HAMEnabled = False
        openHAMControls(HAMEnabled)

        fillSyntaxPanel()
        fillCLueCategories()
        fillExternalDevices()
        fillEditorContextMenu()
    End Sub

    ''' <summary>
    ''' Visibility is set first so the keypad and schedule panels match the radio state before data
    ''' loads. updateFontControls runs before loadFontDatas so the pickers are enabled or disabled
    ''' before their values are filled in.
    ''' </summary>
    Public Sub PreloadForm()

        setKeyPadVisibility()
        setTimedScheduleVisibility()

        loadBackgroundImages()
        updateFontControls()
        loadFontDatas()

        ' The restart path selects the tab with isRestarting set, so refreshControls only loads the new script.
        ' The flag is cleared afterwards so the next call does a standard load.
        If RebuildAndRestartMyself Then
            isRestarting = True
            UiTabPage3.Selected = True
            isRestarting = False
        Else
            refreshControls(False) 'standard loading of actions
        End If
        ' Cleared on both paths so a later PreloadForm without a new request performs the standard
        ' load.
        RebuildAndRestartMyself = False

    End Sub

    Private Sub btnCopyGUID_Click(sender As Object, e As EventArgs) Handles btnCopyGUID.Click
        ' Copies the value kept in the label's Tag, not its displayed text; the double-click
        ' handler below copies the same value.
        Clipboard.SetText(lblGUID.Tag)
    End Sub

    Private Sub lblGUID_DoubleClick(sender As Object, e As EventArgs) Handles lblGUID.DoubleClick
        Clipboard.SetText(lblGUID.Tag)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Font data is always written back, but the script is saved only when automatic script
        ' generation is switched off.
        saveFontDatas()
        If Not cbAutogenerateActionScript.Checked Then SaveScript()

    End Sub

    ''' <summary>
    ''' Lists each category once, taken from hints that are not clue-counter scripts. For example,
    ''' hints in "Lock", "Lock" and a counter hint in "Count" give the single entry "Lock".
    ''' </summary>
    Private Sub fillCLueCategories()

        cbClueCategory.Items.Clear()

        For Each hint As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.OrderBy(Function(x) x.Name)
            If Not hint.ClueCounterScript Then
                If Not cbClueCategory.Items.Contains(hint.Category) Then
                    cbClueCategory.Items.Add(hint.Category)
                End If
            End If
        Next

        ' Sorting is switched on after filling, so the list ends up alphabetical by category even
        ' though the hints were ordered by name.
        cbClueCategory.Sorted = True
    End Sub

    ''' <summary>
    ''' Each checked trigger radio sets its own icon, and if more than one were checked the last in
    ''' this order would win. Only the manual trigger renames the category label to include puzzles
    ''' and shows the puzzle advice.
    ''' </summary>
    Private Sub updateTriggerTypeImage()
        If rbNone.Checked Then pbTriggerType.Image = My.Resources.workflow_48
        If rbManual.Checked Then pbTriggerType.Image = My.Resources.advertising_48
        If rbTimed.Checked Then pbTriggerType.Image = My.Resources.clock_48
        If rbTimedSchedule.Checked Then pbTriggerType.Image = My.Resources.clockPlay_48
        If rbKeypad.Checked Then pbTriggerType.Image = My.Resources.calculator_48
        If rbHAM.Checked Then pbTriggerType.Image = My.Resources.home_48

        If rbManual.Checked Then
            lblCategory.Text = "Category/puzzle:"
            lblPuzzleAdvice.Visible = True
        Else
            lblCategory.Text = "Category:"
            lblPuzzleAdvice.Visible = False
        End If
    End Sub

    Private Sub rbNone_CheckedChanged(sender As Object, e As EventArgs) Handles rbNone.CheckedChanged
        updateTriggerTypeImage()
    End Sub

    Private Sub rbManual_CheckedChanged(sender As Object, e As EventArgs) Handles rbManual.CheckedChanged
        updateTriggerTypeImage()
    End Sub

    Private Sub rbTimed_CheckedChanged(sender As Object, e As EventArgs) Handles rbTimed.CheckedChanged
        updateTriggerTypeImage()
    End Sub

    Private Sub rbTimedSchedule_CheckedChanged(sender As Object, e As EventArgs) Handles rbTimedSchedule.CheckedChanged
        updateTriggerTypeImage()
        setTimedScheduleVisibility()
    End Sub

    ''' <summary>
    ''' The schedule group is shown only for the scheduled trigger, and its inner controls are
    ''' re-enabled to match the current schedule mode.
    ''' </summary>
    Sub setTimedScheduleVisibility()
        gbTimedSchedule.Visible = rbTimedSchedule.Checked

        UpdateScheduledEnabledLogic()

    End Sub

    Private Sub rbTimedEverySecond_CheckedChanged(sender As Object, e As EventArgs)
        updateTriggerTypeImage()
    End Sub

    Private Sub rbKeypad_CheckedChanged(sender As Object, e As EventArgs) Handles rbKeypad.CheckedChanged
        updateTriggerTypeImage()
        setKeyPadVisibility()
    End Sub

    Public Sub setKeyPadVisibility()
        gbKeypad.Visible = rbKeypad.Checked
    End Sub

    Private Sub rbHAM_CheckedChanged(sender As Object, e As EventArgs) Handles rbHAM.CheckedChanged
        updateTriggerTypeImage()
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        UiTab1.SelectedTab = UiTabPage2
    End Sub

    ''' <summary>
    ''' One-time uses Click rather than CheckedChanged; leaving one-time by picking another mode
    ''' still updates through that mode's CheckedChanged handler.
    ''' </summary>
    Private Sub rbScheduleOneTime_Click(sender As Object, e As EventArgs) Handles rbScheduleOneTime.Click
        UpdateScheduledEnabledLogic()
    End Sub

    Private Sub rbScheduleDateRange_CheckedChanged(sender As Object, e As EventArgs) Handles rbScheduleDateRange.CheckedChanged
        UpdateScheduledEnabledLogic()
    End Sub

    Private Sub rbScheduleMonthly_CheckedChanged(sender As Object, e As EventArgs) Handles rbScheduleMonthly.CheckedChanged
        UpdateScheduledEnabledLogic()
    End Sub

    Private Sub cbScheduleRepeatEveryHour_CheckedChanged(sender As Object, e As EventArgs) Handles cbScheduleRepeatEveryHour.CheckedChanged
        UpdateScheduledEnabledLogic()
    End Sub

    ''' <summary>
    ''' Everything is disabled first and then enabled per mode, so switching modes never leaves
    ''' stale controls enabled. For example, monthly with hourly repeat enables months, days and end
    ''' time but leaves the end date disabled, while one-time without hourly repeat leaves all of
    ''' them disabled.
    ''' </summary>
    Private Sub UpdateScheduledEnabledLogic()
        dtScheduleEndDate.Enabled = False
        UpdateScheduledMonths(False)
        UpdateScheduledDays(False)
        dtScheduleEndTime.Enabled = False

        If rbScheduleDateRange.Checked Then 'daily variant. Enable end date if this is checked
            dtScheduleEndDate.Enabled = True

            UpdateScheduledDays(True)
        End If

        If rbScheduleMonthly.Checked Then 'monthly variant. enable months selection
            UpdateScheduledMonths(True)
            UpdateScheduledDays(True)
        End If

        If cbScheduleRepeatEveryHour.Checked Then 'enable when hourly repeat
            dtScheduleEndTime.Enabled = True
        End If

    End Sub

    Private Sub UpdateScheduledMonths(doEnable As Boolean)
        cbScheduleMonthlyFeb.Enabled = doEnable
        cbScheduleMonthlyMar.Enabled = doEnable
        cbScheduleMonthlyApr.Enabled = doEnable
        cbScheduleMonthlyMay.Enabled = doEnable
        cbScheduleMonthlyJun.Enabled = doEnable
        cbScheduleMonthlyJul.Enabled = doEnable
        cbScheduleMonthlyAug.Enabled = doEnable
        cbScheduleMonthlySep.Enabled = doEnable
        cbScheduleMonthlyOct.Enabled = doEnable
        cbScheduleMonthlyNov.Enabled = doEnable
        cbScheduleMonthlyDec.Enabled = doEnable
        cbScheduleMonthlyJan.Enabled = doEnable
    End Sub

    Private Sub UpdateScheduledDays(doEnable As Boolean)
        cbScheduleDailySun.Enabled = doEnable
        cbScheduleDailyMon.Enabled = doEnable
        cbScheduleDailyTue.Enabled = doEnable
        cbScheduleDailyWed.Enabled = doEnable
        cbScheduleDailyThu.Enabled = doEnable
        cbScheduleDailyFri.Enabled = doEnable
        cbScheduleDailySat.Enabled = doEnable
    End Sub

    ''' <summary>
    ''' If the end date is earlier than the start, it is moved to the day after the start and a
    ''' warning is shown. For example, start on the 10th and end on the 8th becomes an end on the
    ''' 11th.
    ''' </summary>
    Private Sub validateStartEndDate()
        If dtScheduleEndDate.Value < dtScheduleStartDate.Value Then
            dtScheduleEndDate.Value = dtScheduleStartDate.Value.AddDays(1)
            MessageBox.Show("End date cannot be set before start time.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Compares only hour, minute and second, ignoring the date, and treats an end equal to the
    ''' start as invalid. For example, start 14:30:00 and end 14:30:00 returns 15:30:00 with a
    ''' warning, while start 14:30:00 and end 16:00:00 is returned unchanged.
    ''' </summary>
    Private Function validateStartEndTime(startTime As Date, endTime As Date) As Date

        Dim result As Date = endTime
        Dim isValid As Boolean = False

        If endTime.Hour > startTime.Hour Then
            isValid = True
        Else
            If endTime.Hour = startTime.Hour Then
                If endTime.Minute > startTime.Minute Then
                    isValid = True
                Else
                    If endTime.Minute = startTime.Minute Then
                        If endTime.Second > startTime.Second Then isValid = True
                    End If
                End If
            End If
        End If

        If Not isValid Then
            'code invalid. is Start at 11 pm?
            If startTime.Hour = 23 Then
                result = startTime 'Hold on to start time to make process easier. We'll apply 1 hour/day correcction in the application
            Else
                ' The result takes the start value's date part, not the end picker's.
                result = startTime.AddHours(1)
            End If

            MessageBox.Show("End time cannot be set before start time.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        Return result

    End Function

    Private Sub dtScheduleStartDate_Validated(sender As Object, e As EventArgs) Handles dtScheduleStartDate.Validated
        validateStartEndDate()
    End Sub

    Private Sub dtScheduleEndDate_Validated(sender As Object, e As EventArgs) Handles dtScheduleEndDate.Validated
        validateStartEndDate()
    End Sub

    Private Sub dtScheduleStartTime_Validated(sender As Object, e As EventArgs) Handles dtScheduleStartTime.Validated
        validateStartEndTime()
    End Sub

    Private Sub dtScheduleEndTime_Validated(sender As Object, e As EventArgs) Handles dtScheduleEndTime.Validated
        validateStartEndTime()
    End Sub

    ''' <summary>
    ''' Reads both time pickers and writes the corrected end back, so both pickers' Validated events
    ''' funnel through the comparison above.
    ''' </summary>
    Private Sub validateStartEndTime()
        dtScheduleEndTime.Value = validateStartEndTime(dtScheduleStartTime.Value, dtScheduleEndTime.Value)
    End Sub

    Private Sub bClearKeyPadFalse_Click(sender As Object, e As EventArgs) Handles bClearKeyPadFalse.Click
        cKeyPadFalse.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills the scene font pickers from SceneFont and the color pickers from the label objects. An
    ''' empty color string clears its picker, and the cleared picker is later saved back as an empty
    ''' string by getFontColor.
    ''' </summary>
    Private Sub loadFontDatas()

        Dim sceneFontFamily As String
        sceneFontFamily = SceneFont.FontFamily

        ' Creating a FontFamily for a font that is not installed throws, so the user is warned and
        ' the font picker keeps its previous value.
        Try
            fpSceneFont.SelectedValue = New FontFamily(sceneFontFamily)
        Catch
            MessageBox.Show($"Font not installed on this computer ({sceneFontFamily})", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        If SceneFont.ForeColor <> "" Then cpSceneFontForecolor.SelectedColor = ConvertStringToColor(SceneFont.ForeColor, System.Drawing.Color.White) Else cpSceneFontForecolor.SelectedColor = Nothing
        If SceneFont.BackColor <> "" Then cpSceneFontBackColor.SelectedColor = ConvertStringToColor(SceneFont.BackColor, System.Drawing.Color.Black) Else cpSceneFontBackColor.SelectedColor = Nothing
        cbSceneFontBold.Checked = SceneFont.IsBold
        cbSceneFontItalic.Checked = SceneFont.IsItalic
        cbSceneFontShadow.Checked = SceneFont.dropShadow

        ' The preview is refreshed only after all scene font pickers hold their loaded values.
        updateFontPreview()

        If SceneHeaderObject.ForeColor <> "" Then cpSceneHeaderColor.SelectedColor = ConvertStringToColor(SceneHeaderObject.ForeColor, System.Drawing.Color.White) Else cpSceneHeaderColor.SelectedColor = Nothing
        If SceneMessageObject.ForeColor <> "" Then cpSceneMessageColor.SelectedColor = ConvertStringToColor(SceneMessageObject.ForeColor, System.Drawing.Color.White) Else cpSceneMessageColor.SelectedColor = Nothing
        If FollowUpSubtimerObject.ForeColor <> "" Then cpFollowUpSubtimerFontcolor.SelectedColor = ConvertStringToColor(FollowUpSubtimerObject.ForeColor, System.Drawing.Color.White) Else cpFollowUpSubtimerFontcolor.SelectedColor = Nothing

    End Sub

    ''' <summary>
    ''' Starts from the room template's font and colors, then overrides them with the scene pickers
    ''' only when the scene font checkbox is ticked. The style defaults to regular; for example, a
    ''' room font that is both bold and italic previews as Bold Or Italic. The sample is always
    ''' drawn at 8 points.
    ''' </summary>
    Private Sub updateFontPreview()

        'defaults
        Dim defaultForeColor As Color = ConvertStringToColor(localRoomSingleton.Current.RoomTemplate.roomFont.ForeColor, Color.White)
        Dim defaultBackColor As Color = ConvertStringToColor(localRoomSingleton.Current.RoomTemplate.roomFont.BackColor, Color.Black)
        Dim previewStyle As FontStyle
        Dim fontFamilyName As String = localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily
        If localRoomSingleton.Current.RoomTemplate.roomFont.IsBold Then previewStyle = FontStyle.Bold
        If localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic Then previewStyle = FontStyle.Italic
        If localRoomSingleton.Current.RoomTemplate.roomFont.IsBold And localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic Then previewStyle = FontStyle.Italic Or FontStyle.Bold
        fontpreviewShadow = localRoomSingleton.Current.RoomTemplate.roomFont.dropShadow

        'or override
        If cbSceneFont.Checked Then
            If fpSceneFont.SelectedValue IsNot Nothing Then fontFamilyName = fpSceneFont.SelectedValue.Name
            Dim foreColorText As String = getFontColor(cpSceneFontForecolor.SelectedColor).ToUpper
            Dim backColorText As String = getFontColor(cpSceneFontBackColor.SelectedColor).ToUpper

            ' getFontColor returns an empty string for an unset picker, so an empty picker keeps
            ' the room template's color instead of overriding it.
            If foreColorText <> "" Then defaultForeColor = cpSceneFontForecolor.SelectedColor
            If backColorText <> "" Then defaultBackColor = cpSceneFontBackColor.SelectedColor

            If cbSceneFontBold.Checked Then previewStyle = FontStyle.Bold
            If cbSceneFontItalic.Checked Then previewStyle = FontStyle.Italic
            If cbSceneFontBold.Checked And cbSceneFontItalic.Checked Then previewStyle = FontStyle.Italic Or FontStyle.Bold
            fontpreviewShadow = cbSceneFontShadow.Checked
        End If

        'Now apply to controls
        With pStart
            .BackColor = defaultBackColor
        End With

        With lSceneFontSample
            .ForeColor = defaultForeColor
            .Font = New System.Drawing.Font(fontFamilyName, 8, previewStyle)
            .Location = New Point(0, 0)
            ' The sample is reparented into pStart at the top-left corner so the panel's back
            ' color shows behind the text.
            .Parent = pStart
            .Invalidate()
            .Refresh()
        End With


    End Sub

    Private Sub cbSceneFontStyle_CheckedChanged(sender As Object, e As EventArgs) Handles cbSceneFontBold.CheckedChanged, cbSceneFontItalic.CheckedChanged, cbSceneFontShadow.CheckedChanged
        updateFontPreview()
    End Sub

    Private Sub lSceneFontSample_Paint(sender As Object, e As PaintEventArgs) Handles lSceneFontSample.Paint
        ' The shadow is drawn on top of the normal paint only when the last preview update enabled
        ' it.
        If fontpreviewShadow Then labelShadow(e.Graphics, sender)
    End Sub

    ''' <summary>
    ''' Falls back to Times New Roman when no font is selected. Colors are stored as ARGB strings,
    ''' or as empty strings for unset pickers, which loadFontDatas reads back as cleared pickers.
    ''' </summary>
    Private Sub saveFontDatas()

        Dim fontFamilyName As String = "Times New Roman"
        If fpSceneFont.SelectedValue IsNot Nothing Then fontFamilyName = fpSceneFont.SelectedValue.Name
        SceneFont.FontFamily = fontFamilyName
        SceneFont.IsBold = cbSceneFontBold.Checked
        SceneFont.IsItalic = cbSceneFontItalic.Checked
        SceneFont.dropShadow = cbSceneFontShadow.Checked
        SceneFont.ForeColor = getFontColor(cpSceneFontForecolor.SelectedColor)
        SceneFont.BackColor = getFontColor(cpSceneFontBackColor.SelectedColor)

        SceneHeaderObject.ForeColor = getFontColor(cpSceneHeaderColor.SelectedColor)
        SceneMessageObject.ForeColor = getFontColor(cpSceneMessageColor.SelectedColor)
        FollowUpSubtimerObject.ForeColor = getFontColor(cpFollowUpSubtimerFontcolor.SelectedColor)

    End Sub

    ''' <summary>
    ''' Returns the ARGB value as a decimal string; opaque white gives "-1". A color whose ARGB
    ''' value is 0, such as the empty color of a cleared picker, gives an empty string.
    ''' </summary>
    Private Function getFontColor(c As Color) As String
        Dim result As String = ""
        Dim nr As String = c.ToArgb.ToString
        If Not nr = 0 Then result = nr

        Return result
    End Function

    Private Sub cbSceneFont_CheckedChanged(sender As Object, e As EventArgs) Handles cbSceneFont.CheckedChanged
        updateFontControls()
    End Sub
    ''' <summary>
    ''' The scene font pickers are editable only while the override checkbox is ticked. The preview
    ''' is refreshed because the checkbox switches between the room font and the override.
    ''' </summary>
    Private Sub updateFontControls()
        Dim isEnabled As Boolean = cbSceneFont.Checked

        ' Enable or disable the controls based on isEnabled
        fpSceneFont.Enabled = isEnabled
        cbSceneFontBold.Enabled = isEnabled
        cbSceneFontItalic.Enabled = isEnabled
        cbSceneFontShadow.Enabled = isEnabled
        cpSceneFontForecolor.Enabled = isEnabled
        cpSceneFontBackColor.Enabled = isEnabled

        updateFontPreview()
    End Sub

    ''' <summary>
    ''' Shared by all five color buttons. The dialog starts at the button's current color, and the
    ''' button changes only when OK is pressed.
    ''' </summary>
    Private Sub uFontColor_MoreColorsButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles cpSceneFontBackColor.MoreColorsButtonClick, cpSceneFontForecolor.MoreColorsButtonClick, cpSceneHeaderColor.MoreColorsButtonClick, cpSceneMessageColor.MoreColorsButtonClick, cpFollowUpSubtimerFontcolor.MoreColorsButtonClick
        Dim dialog As New ColorDialog With {
            .Color = CType(sender, Janus.Windows.EditControls.UIColorButton).SelectedColor
        }

        If dialog.ShowDialog() = DialogResult.OK Then
            CType(sender, Janus.Windows.EditControls.UIColorButton).SelectedColor = dialog.Color
            updateFontPreview()
        End If
    End Sub

    ''' <summary>
    ''' The automatic choice clears the button to the empty color, which is saved as an empty string
    ''' and so falls back to the room default.
    ''' </summary>
    Private Sub uFontColor_AutomaticButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles cpSceneFontBackColor.AutomaticButtonClick, cpSceneFontForecolor.AutomaticButtonClick, cpSceneHeaderColor.AutomaticButtonClick, cpSceneMessageColor.AutomaticButtonClick, cpFollowUpSubtimerFontcolor.AutomaticButtonClick
        CType(sender, Janus.Windows.EditControls.UIColorButton).SelectedColor = Nothing
        updateFontPreview()
    End Sub

    Private Sub cpSceneFontForecolor_ColorPicker_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpSceneFontForecolor.SelectedColorChanged
        updateFontPreview()
    End Sub

    Private Sub cpSceneFontBackColor_ColorPicker_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpSceneFontBackColor.SelectedColorChanged
        updateFontPreview()
    End Sub


    Private Sub fpSceneFont_SelectedValueChanged(sender As Object, e As EventArgs) Handles fpSceneFont.SelectedValueChanged
        updateFontPreview()
    End Sub

    ''' <summary>
    ''' All four open-file dialogs share one starting folder, so browsing in any of them moves where
    ''' the others open next.
    ''' </summary>
    Public Sub ofdSetInitialDirectories(dir As String)
        ofdImage.InitialDirectory = dir
        ofdMusic.InitialDirectory = dir
        ofdVideo.InitialDirectory = dir
        odfPrintFile.InitialDirectory = dir
        lastChosenInitialDirectory = dir
    End Sub

    ''' <summary>
    ''' Only file drops get an allowed effect; any other data leaves the effect unset, so the drop
    ''' is refused.
    ''' </summary>
    Private Sub myDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles tbSceneImage.DragEnter, tbSceneVideo.DragEnter, tbEmPrint.DragEnter, tbSceneBackground.DragEnter, tbSceneAudio.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All

    End Sub

    ''' <summary>
    ''' Only the first dropped file is used. Background images are reloaded for any of the five text
    ''' boxes, even when the list of dropped files is empty.
    ''' </summary>
    Private Sub myDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles tbSceneImage.DragDrop, tbSceneVideo.DragDrop, tbEmPrint.DragDrop, tbSceneBackground.DragDrop, tbSceneAudio.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim s() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            If s.Count > 0 Then
                Dim droppedFile As String = s(0)
                ' --- Now assign to the textbox
                CType(sender, System.Windows.Forms.TextBox).Text = droppedFile
            End If

            loadBackgroundImages()
        End If

    End Sub
    Private Sub btnSceneBackgroundBrowse_Click(sender As Object, e As EventArgs) Handles btnSceneBackgroundBrowse.Click

        If ofdImage.ShowDialog() = DialogResult.OK Then
            ' The starting folder and the text box change only when the chosen file exists, but
            ' the images are reloaded after any OK.
            If IO.File.Exists(ofdImage.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdImage.FileName))
                tbSceneBackground.Text = ofdImage.FileName
            End If
            loadBackgroundImages()
        End If

    End Sub
    ''' <summary>
    ''' Unlike the image pickers, choosing audio does not reload the background images.
    ''' </summary>
    Private Sub btnSceneAudioBrowse_Click(sender As Object, e As EventArgs) Handles btnSceneAudioBrowse.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdMusic.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdMusic.FileName))
                tbSceneAudio.Text = ofdMusic.FileName
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shares ofdImage with the background picker, so both start in the folder last chosen by
    ''' either one.
    ''' </summary>
    Private Sub btnSceneImageBrowse_Click(sender As Object, e As EventArgs) Handles btnSceneImageBrowse.Click

        If ofdImage.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdImage.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdImage.FileName))
                tbSceneImage.Text = ofdImage.FileName
            End If
            loadBackgroundImages()
        End If

    End Sub

End Class
