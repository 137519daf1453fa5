' Manages the room wizard's template and action settings. loadRoomTemplate copies the current
' room's RoomTemplate from localRoomSingleton into the form's controls, and saveRoomTemplate
' writes them back, rebuilds the scripts, saves the room config and reloads the controls so they
' show what was stored. Browse buttons and drag-and-drop fill the path text boxes, while preview
' handlers redraw the start-page header label over its picture box in the chosen font and colors.
' Actions (roomHint objects) are edited in formActionWizard: EditHint fills the dialog from a
' hint, and on OK it removes the stored copy by GUID, copies the dialog back, re-adds the hint and
' saves. A demo timer counts down session minutes and exits the application when the count reaches
' zero.
Imports System.IO

Partial Public Class newRoomWizard3
    Inherits System.Windows.Forms.Form

#Region "Demotimer"
    ''' <summary>
    ''' Each tick takes one off demoMinutesRemaining and refreshes the title, so each tick is
    ''' counted as one minute of session time. Only the exact value zero ends the session.
    ''' </summary>
    Private Sub demoTimer_Tick(sender As Object, e As EventArgs) Handles demoTimer.Tick
        demoMinutesRemaining = demoMinutesRemaining - 1
        setFormTitle()
        If (demoMinutesRemaining = 0) Then
            Try

            Catch
            End Try

            ' The minute figure in the message is the literal 15 passed to String.Format, not
            ' demoMinutesRemaining.
            MessageBox.Show("Thank you for running the Brisazo Software demo." & vbCrLf & String.Format("Please purchase the full version to remove the {0} minute session limitation.", 15), "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Application.Exit is called again from each Catch, so an exception from the first
            ' call leads to up to two more calls. An exception from the last call is not caught
            ' here.
            Try
                Application.Exit()
            Catch
                Try
                    Application.Exit()
                Catch
                    Application.Exit()
                End Try
            End Try

        End If

    End Sub
#End Region

#Region "Room template"
    ''' <summary>
    ''' Copies the current room's template fields into the controls, tab by tab, and then refreshes
    ''' the background previews and the hint list. saveRoomTemplate ends by calling this, so after a
    ''' save the form shows the stored values rather than the typed ones.
    ''' </summary>
    Private Sub loadRoomTemplate()

        nMinutes1.Value = localRoomSingleton.Current().RoomTemplate.RemainingMinutes
        ' Only the exact string "HHMMSS" checks the hours box. Any other format, including the
        ' "MMSS" that saveRoomTemplate writes, leaves it unchecked.
        If localRoomSingleton.Current().RoomTemplate.TimerFormat = "HHMMSS" Then
            cbShowHours.Checked = True
        Else
            cbShowHours.Checked = False
        End If

        'hints
        Select Case localRoomSingleton.Current().RoomTemplate.HintType
            ' Index 0 covers None and any unlisted hint type. Indexes 1 and 2 must stay in step
            ' with the index checks in saveRoomTemplate.
            Case HintTypes.ButtonOnly
                cbHint.SelectedIndex = 1
            Case HintTypes.ButtonCounter
                cbHint.SelectedIndex = 2
            Case Else
                cbHint.SelectedIndex = 0
        End Select

        nNumberOfHints.Value = localRoomSingleton.Current().RoomTemplate.NumberOfHints

        'fonts
        Dim fontname As String = localRoomSingleton.Current().RoomTemplate.roomFont.FontFamily
        ' Building a FontFamily from a name that is not installed throws. The picker then keeps
        ' its previous selection, the user is warned, and getSelectedFontName saves whatever the
        ' picker holds.
        Try
            pFont.SelectedValue = New FontFamily(fontname)
        Catch
            MessageBox.Show(String.Format("Font not installed on this computer ({0})", fontname), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Colors are stored as strings, because saveRoomTemplate writes the decimal ToArgb value.
        ' The second argument is the default passed in: white for text and black for background.
        uFontColor.SelectedColor = ConvertStringToColor(localRoomSingleton.Current().RoomTemplate.roomFont.ForeColor, Color.White)
        uBackColor.SelectedColor = ConvertStringToColor(localRoomSingleton.Current().RoomTemplate.roomFont.BackColor, Color.Black)
        cbBold.Checked = localRoomSingleton.Current().RoomTemplate.roomFont.IsBold
        cbItalic.Checked = localRoomSingleton.Current().RoomTemplate.roomFont.IsItalic
        cbShadow.Checked = localRoomSingleton.Current().RoomTemplate.roomFont.dropShadow

        'tab welcome
        eWelcomeLabel.Text = localRoomSingleton.Current().RoomTemplate.WaitingLabel
        eMusicWaiting.Text = localRoomSingleton.Current().RoomTemplate.WaitingMusicFile
        nMusicWaitingVolume.Value = localRoomSingleton.Current().RoomTemplate.WaitingMusicVolume
        'tab alert
        eAlertSound.Text = localRoomSingleton.Current().RoomTemplate.AlertSoundFile
        nAlertSoundVolume.Value = localRoomSingleton.Current().RoomTemplate.AlertSoundVolume

        'tab intro page
        eBackgroundIntro.Text = localRoomSingleton.Current().RoomTemplate.IntroBackgroundImageFile
        eIntroVideo.Text = localRoomSingleton.Current().RoomTemplate.IntroVideoFile
        cbStartTimerAfterIntro.Checked = localRoomSingleton.Current().RoomTemplate.StartTimerAfterIntroVideo

        'tab Start-page
        eHeaderLabel.Text = localRoomSingleton.Current().RoomTemplate.GameHeaderLabel
        eBackgroundStart.Text = localRoomSingleton.Current().RoomTemplate.GameBackgroundImageFile
        eMusicStart.Text = localRoomSingleton.Current().RoomTemplate.GameLoopedMusicFile
        nMusicStartVolume.Value = localRoomSingleton.Current().RoomTemplate.GameLoopedMusicVolume

        tbIngameVideo.Text = localRoomSingleton.Current().RoomTemplate.InGameVideoFile
        cbLinkWithIngameVideo.Checked = localRoomSingleton.Current().RoomTemplate.LinkInGameVideoFileWithRoomTimer


        'tab.win
        eWinMessage.Text = localRoomSingleton.Current().RoomTemplate.WinMessage
        eWinVideo.Text = localRoomSingleton.Current().RoomTemplate.WinVideoFile

        'tab.lose
        eLoseMessage.Text = localRoomSingleton.Current().RoomTemplate.LoseMessage
        eLoseVideo.Text = localRoomSingleton.Current().RoomTemplate.LoseVideoFile

        ' loadBackgroundImages reads the two background text boxes, so it has to run after they
        ' are filled above.
        loadBackgroundImages()
        reloadHints()

    End Sub
    ''' <summary>
    ''' The reverse of loadRoomTemplate: each control is written back to the current template. The
    ''' script-editor, play and preview buttons, the Closing handler and EditHint all call this, so
    ''' each of those paths persists the form first.
    ''' </summary>
    Private Sub saveRoomTemplate()

        localRoomSingleton.Current().RoomTemplate.RemainingMinutes = nMinutes1.Value
        If cbShowHours.Checked = True Then
            localRoomSingleton.Current().RoomTemplate.TimerFormat = "HHMMSS"
        Else
            localRoomSingleton.Current().RoomTemplate.TimerFormat = "MMSS"
        End If

        'hints
        localRoomSingleton.Current().RoomTemplate.HintType = HintTypes.None
        ' HintType was reset to None first, so any index other than 1 or 2, including -1 for no
        ' selection, saves as None.
        If cbHint.SelectedIndex = 1 Then localRoomSingleton.Current().RoomTemplate.HintType = HintTypes.ButtonOnly
        If cbHint.SelectedIndex = 2 Then localRoomSingleton.Current().RoomTemplate.HintType = HintTypes.ButtonCounter
        localRoomSingleton.Current().RoomTemplate.NumberOfHints = nNumberOfHints.Value

        localRoomSingleton.Current().RoomTemplate.roomFont.FontFamily = getSelectedFontName()
        ' Colors are saved as the signed decimal ToArgb integer. For example, opaque white is
        ' stored as "-1", because its alpha byte 255 sets the sign bit.
        localRoomSingleton.Current().RoomTemplate.roomFont.ForeColor = uFontColor.SelectedColor.ToArgb.ToString()
        localRoomSingleton.Current().RoomTemplate.roomFont.BackColor = uBackColor.SelectedColor.ToArgb.ToString()
        localRoomSingleton.Current().RoomTemplate.roomFont.IsBold = cbBold.Checked
        localRoomSingleton.Current().RoomTemplate.roomFont.IsItalic = cbItalic.Checked
        localRoomSingleton.Current().RoomTemplate.roomFont.dropShadow = cbShadow.Checked

        'tab welcome
        localRoomSingleton.Current().RoomTemplate.WaitingLabel = eWelcomeLabel.Text
        localRoomSingleton.Current().RoomTemplate.WaitingMusicFile = eMusicWaiting.Text
        localRoomSingleton.Current().RoomTemplate.WaitingMusicVolume = nMusicWaitingVolume.Value
        'tab alert
        localRoomSingleton.Current().RoomTemplate.AlertSoundFile = eAlertSound.Text
        localRoomSingleton.Current().RoomTemplate.AlertSoundVolume = nAlertSoundVolume.Value

        'tab intro
        localRoomSingleton.Current().RoomTemplate.IntroBackgroundImageFile = eBackgroundIntro.Text
        localRoomSingleton.Current().RoomTemplate.IntroVideoFile = eIntroVideo.Text
        localRoomSingleton.Current().RoomTemplate.StartTimerAfterIntroVideo = cbStartTimerAfterIntro.Checked

        'tab Start-page
        localRoomSingleton.Current().RoomTemplate.GameHeaderLabel = eHeaderLabel.Text
        localRoomSingleton.Current().RoomTemplate.GameBackgroundImageFile = eBackgroundStart.Text
        localRoomSingleton.Current().RoomTemplate.GameLoopedMusicFile = eMusicStart.Text
        localRoomSingleton.Current().RoomTemplate.GameLoopedMusicVolume = nMusicStartVolume.Value

        localRoomSingleton.Current().RoomTemplate.InGameVideoFile = tbIngameVideo.Text
        localRoomSingleton.Current().RoomTemplate.LinkInGameVideoFileWithRoomTimer = cbLinkWithIngameVideo.Checked

        'tab.win
        localRoomSingleton.Current().RoomTemplate.WinMessage = eWinMessage.Text
        localRoomSingleton.Current().RoomTemplate.WinVideoFile = eWinVideo.Text

        'tab.lose
        localRoomSingleton.Current().RoomTemplate.LoseMessage = eLoseMessage.Text
        localRoomSingleton.Current().RoomTemplate.LoseVideoFile = eLoseVideo.Text

        ' The order matters here. Scripts are rebuilt from the updated template, then
        ' saveRoomConfig persists it, and loadRoomTemplate finally re-reads the stored values into
        ' the controls.
        localRoomSingleton.Current().RoomTemplate.rebuildScripts()
        localRoomSingleton.saveRoomConfig()
        loadRoomTemplate()

    End Sub
    ''' <summary>
    ''' pFont.SelectedValue is treated as a FontFamily and its Name is returned. With no selection,
    ''' the fixed default name is returned instead.
    ''' </summary>
    Private Function getSelectedFontName() As String
        Dim fontName As String = "Times New Roman"
        If (Not pFont.SelectedValue Is Nothing) Then fontName = pFont.SelectedValue.Name

        Return fontName
    End Function
    ''' <summary>
    ''' Header text edits redraw the start preview straight away.
    ''' </summary>
    Private Sub eHeaderLabel_TextChanged(sender As Object, e As EventArgs) Handles eHeaderLabel.TextChanged
        refreshAllPreviews()
    End Sub
    ''' <summary>
    ''' The browse buttons share one pattern: only an OK result whose file exists replaces the text
    ''' box. Cancelling, or picking a path that no longer exists, keeps the old value.
    ''' </summary>
    Private Sub bIntroVideo_Click(sender As Object, e As EventArgs) Handles bIntroVideo.Click
        If (ofdVideo.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdVideo.FileName)) Then eIntroVideo.Text = ofdVideo.FileName
        End If
    End Sub
    Private Sub bWinVideo_Click(sender As Object, e As EventArgs) Handles bWinVideo.Click
        If (ofdVideo.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdVideo.FileName)) Then eWinVideo.Text = ofdVideo.FileName
        End If
    End Sub
    Private Sub bLoseVideo_Click(sender As Object, e As EventArgs) Handles bLoseVideo.Click
        If (ofdVideo.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdVideo.FileName)) Then eLoseVideo.Text = ofdVideo.FileName
        End If
    End Sub
    ''' <summary>
    ''' The image pickers also redraw their own preview box at once. loadBackgroundImages otherwise
    ''' runs only on load and after a drop.
    ''' </summary>
    Private Sub bBackgroundIntro_Click(sender As Object, e As EventArgs) Handles bBackgroundIntro.Click
        If (ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdImage.FileName)) Then
                eBackgroundIntro.Text = ofdImage.FileName
                graphicsUtils.peviewImage(pbPreviewImage1, eBackgroundIntro.Text)
            End If
        End If
    End Sub
    Private Sub bBackgroundStart_Click(sender As Object, e As EventArgs) Handles bBackgroundStart.Click
        If (ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdImage.FileName)) Then
                eBackgroundStart.Text = ofdImage.FileName
                graphicsUtils.peviewImage(pbPreviewImage2, eBackgroundStart.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Redraws both preview boxes from whatever paths the text boxes hold at the moment, including
    ''' empty ones.
    ''' </summary>
    Private Sub loadBackgroundImages()
        graphicsUtils.peviewImage(pbPreviewImage1, eBackgroundIntro.Text)
        graphicsUtils.peviewImage(pbPreviewImage2, eBackgroundStart.Text)
    End Sub
    Private Sub bAlertSound_Click(sender As Object, e As EventArgs) Handles bAlertSound.Click

        If (ofdMusic.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdMusic.FileName)) Then eAlertSound.Text = ofdMusic.FileName
        End If
    End Sub
    Private Sub bMusicStart_Click(sender As Object, e As EventArgs) Handles bMusicStart.Click
        If (ofdMusic.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (IO.File.Exists(ofdMusic.FileName)) Then eMusicStart.Text = ofdMusic.FileName
        End If
    End Sub
    ''' <summary>
    ''' Font, style and header-text changes all go through this one entry point, which at present
    ''' refreshes only the start-page preview.
    ''' </summary>
    Private Sub refreshAllPreviews()
        'tab start
        refreshStartPreview()

    End Sub
    Private Sub refreshStartPreview()
        refreshPreview(pStart, lStart1, eBackgroundStart.Text)

    End Sub
    ''' <summary>
    ''' Sets the chosen back color on the picture box. It then places the label at the box's
    ''' top-left with the header text, the text color and a 12-point font in the selected family.
    ''' </summary>
    Private Sub refreshPreview(ByVal pb As PictureBox, ByVal lb1 As Label, ByVal backgroundImage As String)
        'set properties start
        With pb
            .BackColor = uBackColor.SelectedColor
        End With

        ' fs starts as FontStyle.Regular (0). With both boxes checked, the first two lines set
        ' Bold and then Italic, and the third line combines them into Bold Or Italic.
        Dim fs As FontStyle
        If cbBold.Checked Then fs = FontStyle.Bold
        If cbItalic.Checked Then fs = FontStyle.Italic
        If cbBold.Checked And cbItalic.Checked Then fs = FontStyle.Bold Or FontStyle.Italic


        With lb1
            .Text = eHeaderLabel.Text
            .ForeColor = uFontColor.SelectedColor

            Dim fontName As String = getSelectedFontName()
            .Font = New Font(fontName, 12, fs)
            .Location = New Point(0, 0)
            ' Once Parent is set, Location is relative to the picture box, so (0, 0) is its
            ' top-left corner.
            .Parent = pb

            ' Refresh forces a repaint at once, which runs lStart1_Paint and draws the shadow when
            ' cbShadow is checked.
            .Invalidate()
            .Refresh()
        End With

    End Sub
    ''' <summary>
    ''' One handler serves the shadow, italic and bold boxes. It handles Click rather than
    ''' CheckedChanged, so when loadRoomTemplate sets Checked from code no redraw is triggered.
    ''' </summary>
    Private Sub cbShadow_Click(sender As Object, e As EventArgs) Handles cbShadow.Click, cbItalic.Click, cbBold.Click
        refreshAllPreviews()
    End Sub
    Private Sub pFont_SelectedValueChanged(sender As Object, e As EventArgs) Handles pFont.SelectedValueChanged
        refreshAllPreviews()

    End Sub
    ''' <summary>
    ''' Refreshes the start preview when focus leaves the background path box, rather than on every
    ''' keystroke.
    ''' </summary>
    Private Sub eBackgroundStart_Leave(sender As Object, e As EventArgs) Handles eBackgroundStart.Leave
        refreshStartPreview()
    End Sub
    ''' <summary>
    ''' Shared by the path text boxes. Any drag that carries a file list is accepted; other data
    ''' leaves the effect at None, so the drop is refused.
    ''' </summary>
    Private Sub myDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles eBackgroundIntro.DragEnter, eBackgroundStart.DragEnter, eWinVideo.DragEnter, eLoseVideo.DragEnter, eIntroVideo.DragEnter, eMusicWaiting.DragEnter, eAlertSound.DragEnter, tbIngameVideo.DragEnter, eMusicStart.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub
    Private Sub myDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles eBackgroundIntro.DragDrop, eBackgroundStart.DragDrop, eWinVideo.DragDrop, eLoseVideo.DragDrop, eIntroVideo.DragDrop, eMusicWaiting.DragDrop, eAlertSound.DragDrop, tbIngameVideo.DragDrop, eMusicStart.DragDrop

        ' Only the first dropped path is used, and later files are ignored. Unlike the browse
        ' buttons, no existence check is made.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            Dim FileNames As String() = e.Data.GetData(DataFormats.FileDrop)

            If (FileNames.Count > 0) Then
                Dim firstFileName As String = FileNames(0)
                ' sender is cast to TextBox, so this handler may only be attached to TextBox
                ' controls.
                CType(sender, TextBox).Text = firstFileName
            End If

            ' Both image previews are redrawn after any drop, even one on a sound or video box.
            ' This keeps them current when a background box is the target.
            loadBackgroundImages()

        End If
    End Sub
    Private Sub lStart1_Paint(sender As Object, e As Windows.Forms.PaintEventArgs) Handles lStart1.Paint
        ' The shadow is drawn inside the label's own paint, so each Refresh from refreshPreview
        ' repaints it according to cbShadow.
        If cbShadow.Checked = True Then labelShadow(e.Graphics, sender)
    End Sub

#End Region

#Region "scriptEditor"
    ''' <summary>
    ''' The template is saved first, so the script editor opens on the stored values. Z-Wave is then
    ''' released through closeHam, the room is launched with /SCRIPTEDITOR for the current slot, and
    ''' this application exits.
    ''' </summary>
    Private Sub btnScriptEditor_Click(sender As Object, e As EventArgs) Handles btnScriptEditor.Click
        saveRoomTemplate()
        closeHam()
        startRoom("/SCRIPTEDITOR", startupParametersSingleton.Current().Slot, True)
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Uses the same save-and-release sequence as the script editor, but launches with /DEBUG and
    ''' leaves the wizard running.
    ''' </summary>
    Private Sub btnPlayRoom_Click(sender As Object, e As EventArgs) Handles btnPlayRoom.Click
        saveRoomTemplate()
        closeHam()
        startRoom("/DEBUG", startupParametersSingleton.Current().Slot, False)
    End Sub
    ''' <summary>
    ''' Calls CloseManager and turns the status label maroon, so the user can see that Z-Wave is no
    ''' longer open.
    ''' </summary>
    Private Sub closeHam()
        CloseManager()
        lHAMStatus.Text = "Z-Wave closed."
        lHAMStatus.BackColor = Color.Maroon

    End Sub
    ''' <summary>
    ''' Saves first so the preview client shows the current settings. The client runs modally while
    ''' the wizard is hidden, and it is disposed before the wizard reappears.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        saveRoomTemplate()
        Dim newF As New formClient(True)
        Me.Hide()
        newF.ShowDialog()
        newF.Dispose()
        MyBase.Show()
    End Sub
    ''' <summary>
    ''' Closing the wizard saves the template before calling closeHAMControls, so edits persist
    ''' without a separate save step.
    ''' </summary>
    Private Sub newRoomWizard3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        saveRoomTemplate()
        closeHAMControls()

    End Sub
#End Region

#Region "hints"

    Private Sub btnAddScript_Click(sender As Object, e As EventArgs) Handles btnAddScript.Click
        AddHint()
    End Sub
    ''' <summary>
    ''' Creates a roomHint that has only a default name and hands it to EditHint. The hint joins
    ''' roomHints only if the dialog returns OK.
    ''' </summary>
    Private Sub AddHint()
        Dim newhint As New roomHint

        ' The default name starts at the hint count plus one and counts up past any name that
        ' another hint already uses.
        Dim nameNumber As Integer = localRoomSingleton.Current().RoomTemplate.roomHints.Count + 1
        ' For example, with three hints named Action 1, Action 4 and action 5, the count starts at
        ' 4. Action 4 is taken, and "action 5" also matches because case is ignored, so the new
        ' hint becomes Action 6.
        Do While localRoomSingleton.Current().RoomTemplate.roomHints.Exists(Function(x) String.Equals(x.Name, String.Format("Action {0}", nameNumber), StringComparison.OrdinalIgnoreCase))
            nameNumber += 1
        Loop
        newhint.Name = String.Format("Action {0}", nameNumber)
        EditHint(newhint, False)

    End Sub
    ''' <summary>
    ''' Fills formActionWizard from rh, shows it modally, and on OK copies the dialog back into rh,
    ''' re-adds it to the template and saves. When the dialog sets RebuildAndRestartMyself, the
    ''' method calls itself with the saved hint, and isRestarting carries that flag into the new
    ''' dialog.
    ''' </summary>
    Private Sub EditHint(ByVal rh As roomHint, ByVal isRestarting As Boolean)

        Dim nw As New formActionWizard
        ' A hint with a GUID has that GUID resolved by getRoomResource, and the resulting file
        ' name is passed to the dialog as scriptFileName. A hint with an empty GUID skips this
        ' step.
        If Not rh.rhGUID = "" Then
            Dim aFileName As String = getRoomResource(rh.rhGUID, Nothing)
            nw.scriptFileName = aFileName
        End If

        If isRestarting = True Then
            nw.RebuildAndRestartMyself = True
        End If


        With nw
            'name stuff
            .cbAutogenerateActionScript.Checked = rh.AutoGenerateScriptCode
            .cbTrackStatistics.Checked = rh.TrackStatistics
            ' This sets the dialog form's own Name, not the hint's name; the hint name goes into
            ' tbName.
            .Name = "EditHint1"
            .tbName.Text = rh.Name
            .cbClueCategory.Text = rh.Category
            .cbClueCategoryImages.SelectedItem = .getSelectedImage(rh.CategoryImage)

            'room options Hint options
            .cbDecreaseHintCounter.Checked = rh.DecreaseHintCounter

            .cbClearNonMediaObjects.Checked = rh.ClearNonMediaObjects
            .cbClearMediaObjects.Checked = rh.ClearMediaObjects
            .cbRemoveAllButtons.Checked = rh.RemoveAllButtons

            'action message stuff
            .tbMessage.Text = rh.MessageTextAction

            ' An empty stored color leaves the dialog's picker at its own default instead of
            ' setting it.
            If Not rh.MessageTextColor = "" Then .uFontColor.SelectedColor = ConvertStringToColor(rh.MessageTextColor, Color.White)
            .tbImageFile.Text = rh.ImageFileAction
            .tbAudioFile.Text = rh.AudioFileAction
            .nAudioVolume.Value = rh.AudioVolumeAction
            .cbAudioLoop.Checked = rh.AudioFileLoop
            .tbVideoFile.Text = rh.VideoFileAction
            .nHideAfterSeconds.Value = rh.StopAfterSeconds
            .tbBroadcastMessage.Text = rh.BroadcastMessageTextAction
            .cExternalMessageDevice.SelectedValue = rh.ExternalDeviceID

            .tbPrintFile.Text = rh.PrintFileAction
            ' An unlisted location matches no Case, so cbPrintOn keeps whatever index the dialog
            ' already had.
            Select Case rh.PrintFileActionLocation
                Case printFileLocation.Client
                    .cbPrintOn.SelectedIndex = 0
                Case printFileLocation.Server
                    .cbPrintOn.SelectedIndex = 1
                Case printFileLocation.Both
                    .cbPrintOn.SelectedIndex = 2
            End Select
            .tbEmailAddress.Text = rh.EmailActionAddress
            .tbEmailSubject.Text = rh.EmailActionSubject
            .tbEmailMessage.Text = rh.EmailActionMessage

            'trigger stuff
            .rbNone.Checked = False
            .rbManual.Checked = False
            .rbTimed.Checked = False
            .rbKeypad.Checked = False
            .rbHAM.Checked = False

            ' All five radios were cleared above, so an unlisted trigger type leaves none checked,
            ' and saving then falls back to None.
            Select Case rh.TriggerType
                Case RoomHintTriggerTypes.None
                    .rbNone.Checked = True
                Case RoomHintTriggerTypes.Manual
                    .rbManual.Checked = True
                Case RoomHintTriggerTypes.Timed
                    .rbTimed.Checked = True
                Case RoomHintTriggerTypes.KeypadEntry
                    .rbKeypad.Checked = True
                Case RoomHintTriggerTypes.HomeAutomation
                    .rbHAM.Checked = True
            End Select

            ' Indexes 0 to 2 follow the enum cases shown here and must match the reverse Select
            ' Case used when saving.
            Select Case rh.HomeAutomationTriggerType
                Case HaTriggerTypes.None
                    .cHAMSensorType.SelectedIndex = 0
                Case HaTriggerTypes.HaAfterOpen
                    .cHAMSensorType.SelectedIndex = 1
                Case HaTriggerTypes.HaAfterClose
                    .cHAMSensorType.SelectedIndex = 2
            End Select

            Select Case rh.HomeAutomationActionType
                Case HaActionTypes.None
                    .cHAMActionType.SelectedIndex = 0
                Case HaActionTypes.HaSetSwitchOn
                    .cHAMActionType.SelectedIndex = 1
                Case HaActionTypes.HaSetSwitchOff
                    .cHAMActionType.SelectedIndex = 2
            End Select

            .nTimedAfter.Value = rh.TimedTrigger
            .tbKeypadCode.Text = rh.KeypadTrigger
            .cKeypadRemoveKeyAfterCorrectEntry.Checked = rh.KeypadRemoveKeyAfterCorrectEntry
            ' FindString matches the start of an item's text and returns -1 when nothing matches,
            ' which clears the selection.
            If Not rh.KeypadTriggerIncorrectScript = "" Then .cKeyPadFalse.SelectedIndex = .cKeyPadFalse.FindString(rh.KeypadTriggerIncorrectScript)

            .cbBackgroundImage.Checked = rh.BackgroundImageAction
            .cbFullScreenImage.Checked = rh.FullScreenImageAction
            .cbFlickeringImage.Checked = rh.FlickeringImage
            .nFlickerInterval.Value = rh.FlickeringImageInterval

            If Not rh.FollowUpScript = "" Then .cFollowUpAction.SelectedIndex = .cFollowUpAction.FindString(rh.FollowUpScript)

            Select Case rh.EndGameAction
                Case endGameActions.None
                    .cEndGameAction.SelectedIndex = 0
                Case endGameActions.Win
                    .cEndGameAction.SelectedIndex = 1
                Case endGameActions.Lose
                    .cEndGameAction.SelectedIndex = 2
            End Select

            ' When FindString finds nothing (-1) or only index 0, the stored sensor name is added
            ' as an item and index 1 is selected. The Text assignments below then set the visible
            ' text to the stored name.
            If rh.HomeAutomationTrigger <> "" Then
                .cHAMSensor.SelectedIndex = .cHAMSensor.FindString(rh.HomeAutomationTrigger)
                If (.cHAMSensor.SelectedIndex < 1) Then
                    .cHAMSensor.Items.Add(rh.HomeAutomationTrigger)
                    .cHAMSensor.SelectedIndex = 1
                End If
            End If
            If rh.HomeAutomationAction <> "" Then
                .cHAMAction.SelectedIndex = .cHAMAction.FindString(rh.HomeAutomationAction)
                If (.cHAMAction.SelectedIndex < 1) Then
                    .cHAMAction.Items.Add(rh.HomeAutomationAction)
                    .cHAMAction.SelectedIndex = 1
                End If
            End If

            If rh.HomeAutomationTrigger <> "" Then .cHAMSensor.Text = rh.HomeAutomationTrigger
            If rh.HomeAutomationAction <> "" Then .cHAMAction.Text = rh.HomeAutomationAction

            .tbGMMessage.Text = rh.GMMessage

            .nChangeTimer.Value = rh.ChangeTimer
            .nJumpToTimer.Value = rh.JumpToTimer

            .setKeyPadVisibility()

            .PreloadForm()


        End With

        ' Cancel leaves rh, its script file and the template unchanged.
        If nw.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The stored hint and its generated script are removed by GUID before any field
            ' changes, so the old script file name is still known. A new hint is not in the list.
            removeHintWithGUID(rh.rhGUID)

            'name stuff
            rh.AutoGenerateScriptCode = nw.cbAutogenerateActionScript.Checked
            rh.TrackStatistics = nw.cbTrackStatistics.Checked
            ' Characters that are invalid in file names are stripped, because removeHintWithGUID
            ' builds script file names such as Manual.<name>.ers from the name.
            rh.Name = stripInvalidFilenameChars(nw.tbName.Text)
            rh.Category = nw.cbClueCategory.Text
            If nw.cbClueCategoryImages.SelectedItem Is Nothing Then
                rh.CategoryImage = ""
            Else : rh.CategoryImage = nw.cbClueCategoryImages.SelectedItem.Text
            End If

            'room options Hint options
            rh.DecreaseHintCounter = nw.cbDecreaseHintCounter.Checked
            rh.ClearNonMediaObjects = nw.cbClearNonMediaObjects.Checked
            rh.ClearMediaObjects = nw.cbClearMediaObjects.Checked
            rh.RemoveAllButtons = nw.cbRemoveAllButtons.Checked

            'action message stuff
            rh.MessageTextAction = nw.tbMessage.Text
            Dim argbText As String = nw.uFontColor.SelectedColor.ToArgb.ToString()
            ' A zero ARGB value (fully transparent black) is stored as an empty string, and
            ' EditHint treats an empty string as no color on the next open.
            If Not argbText = 0 Then
                rh.MessageTextColor = nw.uFontColor.SelectedColor.ToArgb.ToString()
            Else : rh.MessageTextColor = ""
            End If
            ' Each media path goes through importResource with SilentOverwrite, and the hint
            ' stores the value it returns rather than the typed path.
            rh.ImageFileAction = importResource(nw.tbImageFile.Text, importRule.SilentOverwrite)
            rh.AudioFileAction = importResource(nw.tbAudioFile.Text, importRule.SilentOverwrite)
            rh.AudioVolumeAction = nw.nAudioVolume.Value
            rh.AudioFileLoop = nw.cbAudioLoop.Checked
            rh.VideoFileAction = importResource(nw.tbVideoFile.Text, importRule.SilentOverwrite)
            rh.StopAfterSeconds = nw.nHideAfterSeconds.Value
            rh.BroadcastMessageTextAction = nw.tbBroadcastMessage.Text
            rh.ExternalDeviceID = nw.cExternalMessageDevice.SelectedValue
            rh.PrintFileAction = importResource(nw.tbPrintFile.Text, importRule.SilentOverwrite)

            ' An index outside 0 to 2 matches no Case, so rh keeps its previous location.
            Select Case nw.cbPrintOn.SelectedIndex
                Case 0
                    rh.PrintFileActionLocation = printFileLocation.Client
                Case 1
                    rh.PrintFileActionLocation = printFileLocation.Server
                Case 2
                    rh.PrintFileActionLocation = printFileLocation.Both
            End Select

            rh.EmailActionAddress = nw.tbEmailAddress.Text
            rh.EmailActionSubject = nw.tbEmailSubject.Text
            rh.EmailActionMessage = nw.tbEmailMessage.Text

            ' getNoAction turns the "(no action)" entry into an empty string, so the empty-string
            ' checks made when loading treat it as unset.
            rh.HomeAutomationTrigger = getNoAction(nw.cHAMSensor.Text)
            rh.HomeAutomationAction = getNoAction(nw.cHAMAction.Text)

            rh.TimedTrigger = nw.nTimedAfter.Value
            rh.KeypadTrigger = nw.tbKeypadCode.Text
            rh.KeypadRemoveKeyAfterCorrectEntry = nw.cKeypadRemoveKeyAfterCorrectEntry.Checked
            rh.KeypadTriggerIncorrectScript = getNoAction(nw.cKeyPadFalse.Text)

            rh.BackgroundImageAction = nw.cbBackgroundImage.Checked
            rh.FullScreenImageAction = nw.cbFullScreenImage.Checked
            rh.FlickeringImage = nw.cbFlickeringImage.Checked
            rh.FlickeringImageInterval = nw.nFlickerInterval.Value
            rh.FollowUpScript = getNoAction(nw.cFollowUpAction.Text)

            Select Case nw.cEndGameAction.SelectedIndex
                Case 0
                    rh.EndGameAction = endGameActions.None
                Case 1
                    rh.EndGameAction = endGameActions.Win
                Case 2
                    rh.EndGameAction = endGameActions.Lose
            End Select

            rh.GMMessage = nw.tbGMMessage.Text

            rh.ChangeTimer = nw.nChangeTimer.Value
            rh.JumpToTimer = nw.nJumpToTimer.Value
            ' TriggerType is reset to None first. If several radios were checked, the last
            ' matching If would win; if none is checked, the value stays None.
            rh.TriggerType = RoomHintTriggerTypes.None
            If nw.rbNone.Checked = True Then rh.TriggerType = RoomHintTriggerTypes.None
            If nw.rbManual.Checked = True Then rh.TriggerType = RoomHintTriggerTypes.Manual
            If nw.rbTimed.Checked = True Then rh.TriggerType = RoomHintTriggerTypes.Timed
            If nw.rbKeypad.Checked = True Then rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
            If nw.rbHAM.Checked = True Then rh.TriggerType = RoomHintTriggerTypes.HomeAutomation


            ' Case Else maps index 0, and -1 for no selection, to None.
            Select Case nw.cHAMActionType.SelectedIndex
                Case 1
                    rh.HomeAutomationActionType = HaActionTypes.HaSetSwitchOn
                Case 2
                    rh.HomeAutomationActionType = HaActionTypes.HaSetSwitchOff
                Case Else
                    rh.HomeAutomationActionType = HaActionTypes.None
            End Select

            Select Case nw.cHAMSensorType.SelectedIndex
                Case 1
                    rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterOpen
                Case 2
                    rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterClose
                Case Else
                    rh.HomeAutomationTriggerType = HaTriggerTypes.None
            End Select

            ' The hint was removed by GUID above, so it is re-added here. An edited hint moves to
            ' the end of roomHints.
            localRoomSingleton.Current().RoomTemplate.roomHints.Add(rh)

            reloadHints()
            ' reloadHints refreshes the list before saveRoomTemplate persists the template and
            ' reloads the form.
            saveRoomTemplate()
            ' The dialog reopens only after the save, so it sees the stored hint. Each restart
            ' nests one more EditHint call on the stack.
            If nw.RebuildAndRestartMyself = True Then EditHint(rh, True)
        End If

    End Sub
    ''' <summary>
    ''' Maps the exact "(no action)" placeholder to an empty string. Any other text, including an
    ''' empty string, is returned unchanged.
    ''' </summary>
    Private Function getNoAction(ByVal value As String) As String
        If value = "(no action)" Then
            Return ""
        Else : Return value
        End If

    End Function
    Private Sub btnRemoveScript_Click(sender As Object, e As EventArgs) Handles btnRemoveScript.Click
        removeAction()

    End Sub
    Private Function removeHintWithGUID(ByVal delGUID As String) As Boolean

        Dim rh As roomHint = GetRhWithGUID(delGUID)

        If rh Is Nothing Then Return False

        Dim fileName As String = ""
        ' The script name depends on the trigger type. A timed hint is named by its trigger
        ' seconds padded to three digits, not by its name: 45 gives "Timed.045.ers", while 1200
        ' gives "Timed.1200.ers".
        Select Case rh.TriggerType
            Case RoomHintTriggerTypes.Manual
                fileName = String.Format("Manual.{0}.ers", rh.Name)
            Case RoomHintTriggerTypes.Timed
                Dim secs As String = rh.TimedTrigger
                If (secs.Length < 3) Then secs = secs.PadLeft(3, "0")
                fileName = String.Format("Timed.{0}.ers", secs)
            Case RoomHintTriggerTypes.HomeAutomation
                fileName = String.Format("Ham.{0}.ers", rh.Name)
            Case Else
                fileName = String.Format("Action.{0}.ers", rh.Name)
        End Select

        ' CurrentRoomPath is joined to the file name with no separator, so it must already end
        ' with one.
        Dim fullName As String = localRoomSingleton.Current().CurrentRoomPath() & fileName

        ' A hand-written script (AutoGenerateScriptCode False) stays on disk even though its hint
        ' is removed.
        If IO.File.Exists(fullName) Then
            If rh.AutoGenerateScriptCode = True Then
                IO.File.Delete(fullName)
            End If
        End If

        If Not rh Is Nothing Then
            localRoomSingleton.Current().RoomTemplate.roomHints.Remove(rh)
            Return True
        End If
        Return False

    End Function
    ''' <summary>
    ''' Searches roomHints in order, comparing GUIDs case-insensitively through ToUpper, and returns
    ''' the first match or Nothing.
    ''' </summary>
    Private Function GetRhWithGUID(ByVal rhGUID As String) As roomHint


        For Each r As roomHint In localRoomSingleton.Current().RoomTemplate.roomHints
            If r.rhGUID.ToUpper = rhGUID.ToUpper Then Return r
        Next

        Return Nothing
    End Function

#End Region

End Class
