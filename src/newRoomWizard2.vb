' A form for editing one room's settings and its list of actions. Load copies the values from
' localRoomSingleton.Current.RoomTemplate into the controls, and saveRoomTemplate writes them
' back, rebuilds the scripts, saves the room config and reloads the controls. Saving runs before
' the script editor, play, preview and export buttons do their work, and again when the form
' closes. Actions are roomHint objects: the tree shows them by name and keeps each one's rhGUID in
' the node Tag, and EditHint edits them through a separate dialog. Demo mode runs a countdown
' timer that ends the application, and the optional Z-Wave manager is opened on load and closed on
' exit.
Imports System.Drawing.Text

Public Class newRoomWizard2

    ''' <summary>
    ''' Starts True and is set to False only in the Load handler, when activation and the license
    ''' key check both pass.
    ''' </summary>
    Public demoMode As Boolean = True
    ''' <summary>
    ''' Counts down by one on each demoTimer tick, and the form title shows it while demoMode is
    ''' True.
    ''' </summary>
    Dim demoMinutesRemaining As Integer = 15

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Builds the same form as the parameterless constructor, except that True hides the script
    ''' editor button.
    ''' </summary>
    Public Sub New(ByVal limitAccess As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' This runs after InitializeComponent, because the button does not exist before that call.
        If limitAccess Then btnScriptEditor.Visible = False

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub newRoomWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The key is only parsed when activation.isActivated passes. Any exception while parsing is
        ' swallowed, so demoMode stays True.
        If activation.isActivated() Then
            Try
                ' An empty key skips the check.
                If generalSettingsSingleton.Current.LicenseKey <> "" Then
                    ' Only the last character of the key is read. It must be a digit, because CInt
                    ' throws on any other character and the catch below then leaves demo mode on.
                    Dim aantalPlekken As String = generalSettingsSingleton.Current.LicenseKey.Last
                    Dim Plekken As Integer = CInt(aantalPlekken)
                    Dim slot As Integer = localRoomSingleton.Current.Slot
                    ' The slot must lie from 1 to the digit. For example, a key ending in "3"
                    ' allows slots 1, 2 and 3, while slot 4 or slot 0 keeps demo mode. Both sides
                    ' of And are evaluated, which does no harm here.
                    If slot > 0 And slot <= Plekken Then demoMode = False
                End If
            Catch
            End Try
        End If

        ' The timer is only enabled here, so a licensed session never counts down.
        If demoMode Then
            'Do a demo...
            demoTimer.Enabled = True
        End If
        ' This runs after the demo decision, so the countdown title appears from the first moment
        ' the form is shown.
        setFormTitle()

        ' The colour combos are filled before loadRoomTemplate, because that method finds the
        ' stored colour names in these lists with FindString.
        graphicsUtils.fillComboWithColors(cFontColor, "White")
        graphicsUtils.fillComboWithColors(cBackColor, "Black")

        pStart.AllowDrop = True
        ' Draws the preview once with the designer defaults. Setting values in loadRoomTemplate
        ' then fires the change handlers, which refresh it again with the stored values.
        refreshAllPreviews()

        loadRoomTemplate()

        ' The manager is only opened when the room enables it, which is the same condition
        ' closeHAMControls checks.
        If localRoomSingleton.Current.EnableHAM Then openHAMControls()

        ' All three file dialogs start in the room's folder.
        ofdImage.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath
        ofdMusic.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath
        ofdVideo.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath

    End Sub

    ''' <summary>
    ''' Shows the Z-Wave state on lHAMStatus. OpenManager returning False and OpenManager throwing
    ''' both show "failed", and only the exception path also logs the message.
    ''' </summary>
    Private Sub openHAMControls()
        lHAMStatus.Visible = True
        lHAMStatus.Text = "Initializing Z-Wave..."
        Try
            If hamSingleton.OpenManager Then
                lHAMStatus.Text = "Z-Wave connected."
                lHAMStatus.BackColor = Color.SteelBlue
            Else
                lHAMStatus.Text = "Z-Wave failed."
                lHAMStatus.BackColor = Color.Maroon
            End If
        Catch ex As Exception
            lHAMStatus.Text = "Z-Wave failed."
            logUtils.Current.log("Z-Wave initialization error: " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the manager only when Load would have opened it.
    ''' </summary>
    Private Sub closeHAMControls()
        If localRoomSingleton.Current.EnableHAM Then
            hamSingleton.CloseManager()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing outside demo mode, so the designer title stays. In demo mode the title and
    ''' lDemoMode both show the minutes left, for example "DEMO MODE: 14 minutes remaining in this
    ''' session..." after one tick.
    ''' </summary>
    Private Sub setFormTitle()
        If demoMode Then
            Dim title As String = String.Format("DEMO MODE: {0} minutes remaining in this session...", demoMinutesRemaining)
            Me.Text = title
            lDemoMode.Text = title
            lDemoMode.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick takes one from the counter and refreshes the title. When the counter reaches
    ''' exactly 0, for example after 15 ticks from the start value of 15, a message is shown and the
    ''' application is ended.
    ''' </summary>
    Private Sub demoTimer_Tick(sender As Object, e As EventArgs) Handles demoTimer.Tick

        demoMinutesRemaining -= 1
        setFormTitle()

        If demoMinutesRemaining = 0 Then
            Try
            Catch
            End Try

            MessageBox.Show(
            "Thank you for running the Brisazo Software demo." & vbCrLf &
            String.Format("Please purchase the full version to remove the {0} minute session limitation.", 15),
            "Brisazo Software",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information)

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

    ''' <summary>
    ''' Copies every template field into its control. This is the exact reverse of saveRoomTemplate,
    ''' so any new template field needs a line in both methods.
    ''' </summary>
    Private Sub loadRoomTemplate()

        nMinutes1.Value = localRoomSingleton.Current.RoomTemplate.RemainingMinutes

        ' Only the exact text "HHMMSS" checks the box. Since saving writes "MMSS" for an unchecked
        ' box, any other stored format becomes "MMSS" on the next save.
        If localRoomSingleton.Current.RoomTemplate.TimerFormat = "HHMMSS" Then
            cbShowHours.Checked = True
        Else
            cbShowHours.Checked = False
        End If

        ' The combo index mapping is 0 for None or any other value, 1 for ButtonOnly and 2 for
        ' ButtonCounter, and it must match the If lines in saveRoomTemplate.
        Select Case localRoomSingleton.Current.RoomTemplate.HintType
            Case HintTypes.ButtonOnly : cbHint.SelectedIndex = 1
            Case HintTypes.ButtonCounter : cbHint.SelectedIndex = 2
            Case Else : cbHint.SelectedIndex = 0
        End Select

        nNumberOfHints.Value = localRoomSingleton.Current.RoomTemplate.NumberOfHints

        Dim sFont As String = localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily
        pFont.SelectedValue = New FontFamily(sFont)
        ' FindString returns -1 when the stored colour name is not in the list, and that leaves
        ' the combo with no selection.
        cFontColor.SelectedIndex = cFontColor.FindString(localRoomSingleton.Current.RoomTemplate.roomFont.ForeColor)
        cBackColor.SelectedIndex = cBackColor.FindString(localRoomSingleton.Current.RoomTemplate.roomFont.BackColor)
        cbBold.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.IsBold
        cbItalic.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic
        cbShadow.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.dropShadow
        eWelcomeLabel.Text = localRoomSingleton.Current.RoomTemplate.WaitingLabel
        eAlertSound.Text = localRoomSingleton.Current.RoomTemplate.AlertSoundFile
        eBackgroundIntro.Text = localRoomSingleton.Current.RoomTemplate.IntroBackgroundImageFile
        eIntroVideo.Text = localRoomSingleton.Current.RoomTemplate.IntroVideoFile

        eHeaderLabel.Text = localRoomSingleton.Current.RoomTemplate.GameHeaderLabel
        eBackgroundStart.Text = localRoomSingleton.Current.RoomTemplate.GameBackgroundImageFile
        eMusicStart.Text = localRoomSingleton.Current.RoomTemplate.GameLoopedMusicFile
        tbIngameVideo.Text = localRoomSingleton.Current.RoomTemplate.InGameVideoFile
        cbLinkWithIngameVideo.Checked = localRoomSingleton.Current.RoomTemplate.LinkInGameVideoFileWithRoomTimer

        eWinMessage.Text = localRoomSingleton.Current.RoomTemplate.WinMessage
        eWinVideo.Text = localRoomSingleton.Current.RoomTemplate.WinVideoFile
        eLoseMessage.Text = localRoomSingleton.Current.RoomTemplate.LoseMessage
        eLoseVideo.Text = localRoomSingleton.Current.RoomTemplate.LoseVideoFile

        ' Rebuilds the action tree from the template as well, so after a save the tree matches the
        ' stored list.
        reloadHints()

    End Sub


    ''' <summary>
    ''' The template is written in this order: control values first, then rebuildScripts, then
    ''' saveRoomConfig, and finally a reload so the controls show exactly what was stored.
    ''' </summary>
    Private Sub saveRoomTemplate()

        localRoomSingleton.Current.RoomTemplate.RemainingMinutes = CInt(nMinutes1.Value)

        If cbShowHours.Checked Then
            localRoomSingleton.Current.RoomTemplate.TimerFormat = "HHMMSS"
        Else
            localRoomSingleton.Current.RoomTemplate.TimerFormat = "MMSS"
        End If

        ' Starts from None, so an index of 0 or -1 stores None.
        localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.None
        If cbHint.SelectedIndex = 1 Then localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.ButtonOnly
        If cbHint.SelectedIndex = 2 Then localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.ButtonCounter

        ' The NumericUpDown values are Decimal and are converted on assignment.
        localRoomSingleton.Current.RoomTemplate.NumberOfHints = nNumberOfHints.Value

        ' getSelectedFontName supplies a fallback name when no font is selected.
        localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily = getSelectedFontName()
        localRoomSingleton.Current.RoomTemplate.roomFont.ForeColor = cFontColor.Text
        localRoomSingleton.Current.RoomTemplate.roomFont.BackColor = cBackColor.Text
        localRoomSingleton.Current.RoomTemplate.roomFont.IsBold = cbBold.Checked
        localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic = cbItalic.Checked
        localRoomSingleton.Current.RoomTemplate.roomFont.dropShadow = cbShadow.Checked
        localRoomSingleton.Current.RoomTemplate.WaitingLabel = eWelcomeLabel.Text
        localRoomSingleton.Current.RoomTemplate.AlertSoundFile = eAlertSound.Text
        localRoomSingleton.Current.RoomTemplate.IntroBackgroundImageFile = eBackgroundIntro.Text
        localRoomSingleton.Current.RoomTemplate.IntroVideoFile = eIntroVideo.Text

        localRoomSingleton.Current.RoomTemplate.GameHeaderLabel = eHeaderLabel.Text
        localRoomSingleton.Current.RoomTemplate.GameBackgroundImageFile = eBackgroundStart.Text
        localRoomSingleton.Current.RoomTemplate.GameLoopedMusicFile = eMusicStart.Text
        localRoomSingleton.Current.RoomTemplate.InGameVideoFile = tbIngameVideo.Text
        localRoomSingleton.Current.RoomTemplate.LinkInGameVideoFileWithRoomTimer = cbLinkWithIngameVideo.Checked

        localRoomSingleton.Current.RoomTemplate.WinMessage = eWinMessage.Text
        localRoomSingleton.Current.RoomTemplate.WinVideoFile = eWinVideo.Text
        localRoomSingleton.Current.RoomTemplate.LoseMessage = eLoseMessage.Text
        localRoomSingleton.Current.RoomTemplate.LoseVideoFile = eLoseVideo.Text

        ' Scripts are rebuilt before the config is saved, so the saved config and the scripts come
        ' from the same template values.
        localRoomSingleton.Current.RoomTemplate.rebuildScripts()
        localRoomSingleton.saveRoomConfig()

        loadRoomTemplate()
    End Sub

    ''' <summary>
    ''' Returns the selected family's name, or "Times New Roman" when pFont has no selected value.
    ''' The preview and the save both use this, so they fall back to the same name.
    ''' </summary>
    Private Function getSelectedFontName() As String
        Dim fontName As String = "Times New Roman"
        If pFont.SelectedValue IsNot Nothing Then fontName = pFont.SelectedValue.Name
        Return fontName
    End Function

    Private Sub eHeaderLabel_TextChanged(sender As Object, e As EventArgs) Handles eHeaderLabel.TextChanged
        refreshAllPreviews()
    End Sub

    ''' <summary>
    ''' This and the other browse buttons change the text box only when the dialog returns OK and
    ''' the chosen file exists, so a cancelled dialog keeps the old path.
    ''' </summary>
    Private Sub bIntroVideo_Click(sender As Object, e As EventArgs) Handles bIntroVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdVideo.FileName
            If IO.File.Exists(filename) Then
                eIntroVideo.Text = filename
            End If
        End If
    End Sub

    Private Sub bWinVideo_Click(sender As Object, e As EventArgs) Handles bWinVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdVideo.FileName
            If IO.File.Exists(filename) Then
                eWinVideo.Text = filename
            End If
        End If
    End Sub

    Private Sub bLoseVideo_Click(sender As Object, e As EventArgs) Handles bLoseVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdVideo.FileName
            If IO.File.Exists(filename) Then
                eLoseVideo.Text = filename
            End If
        End If
    End Sub

    Private Sub bBackgroundIntro_Click(sender As Object, e As EventArgs) Handles bBackgroundIntro.Click
        If ofdImage.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdImage.FileName
            If IO.File.Exists(filename) Then
                eBackgroundIntro.Text = filename
            End If
        End If
    End Sub

    Private Sub bBackgroundStart_Click(sender As Object, e As EventArgs) Handles bBackgroundStart.Click
        If ofdImage.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdImage.FileName
            If IO.File.Exists(filename) Then
                eBackgroundStart.Text = filename
            End If
        End If
    End Sub

    ''' <summary>
    ''' The music dialog supplies the alert sound as well as the looped game music.
    ''' </summary>
    Private Sub bAlertSound_Click(sender As Object, e As EventArgs) Handles bAlertSound.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            Dim s As String = ofdMusic.FileName
            If IO.File.Exists(s) Then eAlertSound.Text = s
        End If
    End Sub

    Private Sub bMusicStart_Click(sender As Object, e As EventArgs) Handles bMusicStart.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            Dim s As String = ofdMusic.FileName
            If IO.File.Exists(s) Then eMusicStart.Text = s
        End If
    End Sub

    ''' <summary>
    ''' The start preview is the only preview refreshed at present, so every control that affects
    ''' the preview calls this one method.
    ''' </summary>
    Private Sub refreshAllPreviews()
        refreshStartPreview()
    End Sub

    Private Sub refreshStartPreview()
        refreshPreview(pStart, lStart1, eBackgroundStart.Text)
    End Sub

    ''' <summary>
    ''' Draws the header text on the label with the chosen colours and font, then places the label
    ''' inside the picture box.
    ''' </summary>
    Private Sub refreshPreview(pb As PictureBox, lb1 As Label, backgroundImage As String)
        ' Color.FromName takes the colour's name from the combo text.
        pb.BackColor = Color.FromName(cBackColor.Text)

        ' An uninitialised FontStyle is Regular. Bold alone gives Bold, italic alone gives Italic,
        ' and both checked gives the combined flags, because the last If overrides the other two.
        Dim sFontStyle As FontStyle
        If cbBold.Checked Then sFontStyle = FontStyle.Bold
        If cbItalic.Checked Then sFontStyle = FontStyle.Italic
        If cbBold.Checked And cbItalic.Checked Then sFontStyle = FontStyle.Bold Or FontStyle.Italic

        With lb1
            .Text = eHeaderLabel.Text
            .ForeColor = Color.FromName(cFontColor.Text)

            Dim fontName As String = getSelectedFontName()

            'Temporary:
            Dim fontSize As Single = 10
            ' The size is fixed at 10 whatever font is chosen.
            .Font = New Font(fontName, fontSize, sFontStyle)

            ' Converts the label's own origin to screen coordinates and then into the picture
            ' box's client coordinates before reparenting, so the label stays in the same place on
            ' screen but now sits inside pb.
            .Location = pb.PointToClient(.PointToScreen(Point.Empty))
            .Parent = pb
            ' Invalidate and Refresh repaint the label straight away, and the repaint runs
            ' lStart1_Paint, which adds the shadow.
            .Invalidate()
            .Refresh()
        End With

    End Sub

    ''' <summary>
    ''' One handler serves all three font style boxes.
    ''' </summary>
    Private Sub cbShadow_Click(sender As Object, e As EventArgs) Handles cbShadow.Click, cbItalic.Click, cbBold.Click
        refreshAllPreviews()
    End Sub

    Private Sub pFont_SelectedValueChanged(sender As Object, e As EventArgs) Handles pFont.SelectedValueChanged
        refreshAllPreviews()
    End Sub

    Private Sub cFontColor_SelectedValueChanged(sender As Object, e As EventArgs) Handles cFontColor.SelectedValueChanged
        refreshAllPreviews()
    End Sub

    Private Sub cBackColor_SelectedValueChanged(sender As Object, e As EventArgs) Handles cBackColor.SelectedValueChanged
        refreshAllPreviews()
    End Sub

    Private Sub eBackgroundStart_Leave(sender As Object, e As EventArgs) Handles eBackgroundStart.Leave
        refreshStartPreview()
    End Sub

    ''' <summary>
    ''' Accepts a drag only when it carries files, and leaves other data types with no drop effect.
    ''' </summary>
    Private Sub myDragEnter(sender As Object, e As DragEventArgs) Handles eMusicStart.DragEnter, eMusicStart.DragEnter, eBackgroundStart.DragEnter, eIntroVideo.DragEnter, eLoseVideo.DragEnter, eWinVideo.DragEnter, tbIngameVideo.DragEnter, eAlertSound.DragEnter, eBackgroundIntro.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' Only the first dropped file is used, and it goes into whichever text box raised the event.
    ''' Unlike the browse buttons, this does not check that the file exists.
    ''' </summary>
    Private Sub myDragDrop(sender As Object, e As DragEventArgs) Handles eMusicStart.DragDrop, eMusicStart.DragDrop, eBackgroundStart.DragDrop, eIntroVideo.DragDrop, eLoseVideo.DragDrop, eWinVideo.DragDrop, tbIngameVideo.DragDrop, eAlertSound.DragDrop, eBackgroundIntro.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

            If myFiles.Count > 0 Then
                Dim targetFile As String = myFiles(0)

                Dim t As TextBox = sender
                t.Text = targetFile

            End If
        End If
    End Sub

    ''' <summary>
    ''' The shadow is drawn here on every paint, so toggling cbShadow only needs a repaint to take
    ''' effect.
    ''' </summary>
    Private Sub lStart1_Paint(sender As Object, e As PaintEventArgs) Handles lStart1.Paint
        If cbShadow.Checked Then graphicsUtils.labelShadow(e.Graphics, sender)
    End Sub

    ''' <summary>
    ''' Saves first so the external editor reads the current template, then starts it for the same
    ''' slot and ends this application.
    ''' </summary>
    Private Sub btnScriptEditor_Click(sender As Object, e As EventArgs) Handles btnScriptEditor.Click
        saveRoomTemplate()
        fileUtils.startRoom("/SCRIPTEDITOR", startupParametersSingleton.Current.Slot, False)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Saves, closes the Z-Wave manager and shows it as closed, then starts the room with "/DEBUG"
    ''' for the same slot while this form stays open. Clicking lHAMStatus can reopen the manager.
    ''' </summary>
    Private Sub btnPlayRoom_Click(sender As Object, e As EventArgs) Handles btnPlayRoom.Click
        saveRoomTemplate()

        hamSingleton.CloseManager()
        lHAMStatus.Text = "Z-Wave closed."
        lHAMStatus.BackColor = Color.Maroon

        fileUtils.startRoom("/DEBUG", startupParametersSingleton.Current.Slot, False)
    End Sub

    ''' <summary>
    ''' Saves first so the preview uses current values. The wizard is hidden while the modal preview
    ''' runs, and the preview is disposed before the wizard is shown again.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        saveRoomTemplate()

        'Make an Brisazo Software instance:
        Dim preview As New formClient(True)
        Me.Hide()
        preview.ShowDialog()
        preview.Dispose()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Every close saves the template, so edits are kept without an explicit save button.
    ''' </summary>
    Private Sub newRoomWizard2_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        saveRoomTemplate()
        closeHAMControls()
    End Sub


    ''' <summary>
    ''' Hovering over either background path shows that image in pbPreviewImage. Names without a
    ''' backslash are resolved through fileUtils.getRoomResource, and an empty or missing file shows
    ''' nothing.
    ''' </summary>
    Private Sub eBackgroundStart_MouseEnter(sender As Object, e As EventArgs) Handles eBackgroundStart.MouseEnter, eBackgroundIntro.MouseEnter
        Dim t As TextBox = sender
        Dim imageFile As String = t.Text
        If imageFile = "" Then Return
        If Not imageFile.Contains("\") Then imageFile = fileUtils.getRoomResource(imageFile)
        If Not IO.File.Exists(imageFile) Then Return

        ' The previous image is disposed before it is replaced, so repeated hovering does not pile
        ' up undisposed images.
        If pbPreviewImage.BackgroundImage IsNot Nothing Then pbPreviewImage.BackgroundImage.Dispose()
        pbPreviewImage.BackgroundImage = Nothing
        pbPreviewImage.BackgroundImageLayout = ImageLayout.Zoom
        pbPreviewImage.BackgroundImage = fileUtils.OpenImageWithoutLocks(imageFile)
        pbPreviewImage.Visible = True
    End Sub

    ''' <summary>
    ''' Moving off the text box, or clicking the preview itself, hides the preview.
    ''' </summary>
    Private Sub eBackgroundStart_MouseLeave(sender As Object, e As EventArgs) Handles eBackgroundStart.MouseLeave, eBackgroundIntro.MouseLeave
        pbPreviewImage.Visible = False
    End Sub

    Private Sub pbPreviewImage_Click(sender As Object, e As EventArgs) Handles pbPreviewImage.Click
        pbPreviewImage.Visible = False
    End Sub

    Private Sub btnAddScript_Click(sender As Object, e As EventArgs) Handles btnAddScript.Click
        AddHint()
    End Sub

    ''' <summary>
    ''' For example, with three actions named "Action 1", "Action 4" and "Action 5", the count gives
    ''' 4, which is taken, then 5, which is taken, and the new action is named "Action 6". It is
    ''' only added to the list if the dialog returns OK.
    ''' </summary>
    Private Sub AddHint()
        Dim rh As New roomHint
        ' The number starts at the current action count plus one and counts up past any name that
        ' another action already uses, as the script file name is built from it.
        Dim nameNumber As Integer = localRoomSingleton.Current.RoomTemplate.roomHints.Count + 1
        Do While localRoomSingleton.Current.RoomTemplate.roomHints.Exists(Function(x) String.Equals(x.Name, String.Format("Action {0}", nameNumber), StringComparison.OrdinalIgnoreCase))
            nameNumber += 1
        Loop
        rh.Name = String.Format("Action {0}", nameNumber)
        EditHint(rh)
    End Sub

    Private Sub tvHints_DoubleClick(sender As Object, e As EventArgs) Handles tvHints.DoubleClick
        EditHintFromTree()
    End Sub

    ''' <summary>
    ''' The node Tag holds the rhGUID set by reloadHints. A node whose GUID is no longer in the list
    ''' opens nothing.
    ''' </summary>
    Private Sub EditHintFromTree()
        If tvHints.SelectedNode Is Nothing Then Return

        Dim gGUID As String = tvHints.SelectedNode.Tag
        Dim rh As roomHint = GetRhWithGUID(gGUID)
        If rh IsNot Nothing Then EditHint(rh)

    End Sub

    ''' <summary>
    ''' Fills formChooseHintType from rh, shows it, and on OK writes every field back and puts rh
    ''' into the template list. Cancel changes nothing, including for a new action, which is then
    ''' discarded.
    ''' </summary>
    Private Sub EditHint(rh As roomHint)

        Dim fH As New formChooseHintType
        fH.tbName.Text = rh.Name

        fH.cbDecreaseHintCounter.Checked = rh.DecreaseHintCounter
        fH.cbClearNonMediaObjects.Checked = rh.ClearNonMediaObjects
        fH.cbClearMediaObjects.Checked = rh.ClearMediaObjects
        fH.cbRemoveAllButtons.Checked = rh.RemoveAllButtons
        fH.tbMessage.Text = rh.MessageTextAction
        fH.tbImageFile.Text = rh.ImageFileAction
        fH.tbAudioFile.Text = rh.AudioFileAction
        fH.tbVideoFile.Text = rh.VideoFileAction
        fH.nHideAfterSeconds.Value = rh.StopAfterSeconds

        ' All trigger buttons are cleared first, so a TriggerType outside the five cases leaves
        ' none checked, and saving then stores None.
        fH.rbNone.Checked = False
        fH.rbManual.Checked = False
        fH.rbTimed.Checked = False
        fH.rbKeypad.Checked = False
        fH.rbHAM.Checked = False

        Select Case rh.TriggerType
            Case RoomHintTriggerTypes.None : fH.rbNone.Checked = True
            Case RoomHintTriggerTypes.Manual : fH.rbManual.Checked = True
            Case RoomHintTriggerTypes.Timed : fH.rbTimed.Checked = True
            Case RoomHintTriggerTypes.KeypadEntry : fH.rbKeypad.Checked = True
            Case RoomHintTriggerTypes.HomeAutomation : fH.rbHAM.Checked = True
        End Select

        ' The index mapping for both Z-Wave combos is 0 for None, 1 for open or on, and 2 for
        ' close or off. The Select Case blocks after ShowDialog reverse it.
        Select Case rh.HomeAutomationTriggerType
            Case HaTriggerTypes.None : fH.cHAMSensorType.SelectedIndex = 0
            Case HaTriggerTypes.HaAfterOpen : fH.cHAMSensorType.SelectedIndex = 1
            Case HaTriggerTypes.HaAfterClose : fH.cHAMSensorType.SelectedIndex = 2
        End Select

        Select Case rh.HomeAutomationActionType
            Case HaActionTypes.None : fH.cHAMActionType.SelectedIndex = 0
            Case HaActionTypes.HaSetSwitchOn : fH.cHAMActionType.SelectedIndex = 1
            Case HaActionTypes.HaSetSwitchOff : fH.cHAMActionType.SelectedIndex = 2
        End Select

        fH.nTimedAfter.Value = rh.TimedTrigger
        fH.tbKeypadCode.Text = rh.KeypadTrigger

        ' Keypad and follow-up scripts are looked up by name only when one is stored. An empty
        ' value leaves the combo's default, which getNoAction turns back into an empty string.
        If rh.KeypadTriggerCorrectScript <> "" Then fH.cKeyPadTrue.SelectedIndex = fH.cKeyPadTrue.FindString(rh.KeypadTriggerCorrectScript)
        If rh.KeypadTriggerIncorrectScript <> "" Then fH.cKeyPadFalse.SelectedIndex = fH.cKeyPadFalse.FindString(rh.KeypadTriggerIncorrectScript)

        fH.cbBackgroundImage.Checked = rh.BackgroundImageAction
        If rh.FollowUpScript <> "" Then fH.cFollowUpAction.SelectedIndex = fH.cFollowUpAction.FindString(rh.FollowUpScript)

        ' A stored sensor name that FindString does not find, or finds only as the first item, is
        ' added to the list.
        If rh.HomeAutomationTrigger <> "" Then
            fH.cHAMSensor.SelectedIndex = fH.cHAMSensor.FindString(rh.HomeAutomationTrigger)
            If fH.cHAMSensor.SelectedIndex < 1 Then
                fH.cHAMSensor.Items.Add(rh.HomeAutomationTrigger)
                fH.cHAMSensor.SelectedIndex = 1
            End If
        End If

        If rh.HomeAutomationAction <> "" Then
            fH.cHAMAction.SelectedIndex = fH.cHAMAction.FindString(rh.HomeAutomationAction)
            If fH.cHAMAction.SelectedIndex < 1 Then
                fH.cHAMAction.Items.Add(rh.HomeAutomationAction)
                fH.cHAMAction.SelectedIndex = 1
            End If
        End If

        ' The combo text is then set straight to the stored names, so the edit box shows them
        ' whatever item is selected.
        If rh.HomeAutomationTrigger <> "" Then fH.cHAMSensor.Text = rh.HomeAutomationTrigger
        If rh.HomeAutomationAction <> "" Then fH.cHAMAction.Text = rh.HomeAutomationAction

        ' Called after the trigger and keypad values are set, so the dialog can use them when
        ' deciding what to show.
        fH.setKeyPadVisibility()

        If fH.ShowDialog() = DialogResult.OK Then

            ' Any entry with the same GUID is removed, with its script file, while rh still holds
            ' the stored values. A new action is not found by the removal.
            removeHintWithGUID(rh.rhGUID)

            ' Invalid file name characters are stripped because the name becomes part of the
            ' script file name in removeHintWithGUID.
            rh.Name = formatUtils.stripInvalidFilenameChars(fH.tbName.Text)
            rh.DecreaseHintCounter = fH.cbDecreaseHintCounter.Checked
            rh.ClearNonMediaObjects = fH.cbClearNonMediaObjects.Checked
            rh.ClearMediaObjects = fH.cbClearMediaObjects.Checked
            rh.RemoveAllButtons = fH.cbRemoveAllButtons.Checked
            ' Each media path passes through fileUtils.importResource before it is stored.
            rh.MessageTextAction = fileUtils.importResource(fH.tbMessage.Text)
            rh.ImageFileAction = fileUtils.importResource(fH.tbImageFile.Text)
            rh.AudioFileAction = fileUtils.importResource(fH.tbAudioFile.Text)
            rh.VideoFileAction = fileUtils.importResource(fH.tbVideoFile.Text)
            rh.StopAfterSeconds = fH.nHideAfterSeconds.Value

            ' getNoAction stores an empty string for the "(no action)" entry, so empty means no
            ' action in the template.
            rh.HomeAutomationTrigger = getNoAction(fH.cHAMSensor.Text)
            rh.HomeAutomationAction = getNoAction(fH.cHAMAction.Text)
            rh.TimedTrigger = fH.nTimedAfter.Value
            rh.KeypadTrigger = fH.tbKeypadCode.Text
            rh.KeypadTriggerCorrectScript = getNoAction(fH.cKeyPadTrue.Text)
            rh.KeypadTriggerIncorrectScript = getNoAction(fH.cKeyPadFalse.Text)
            rh.BackgroundImageAction = fH.cbBackgroundImage.Checked
            rh.FollowUpScript = getNoAction(fH.cFollowUpAction.Text)

            ' Starts from None and each checked button overrides it. Only one radio button is
            ' normally checked, so exactly one value is stored.
            rh.TriggerType = RoomHintTriggerTypes.None
            If fH.rbNone.Checked Then rh.TriggerType = RoomHintTriggerTypes.None
            If fH.rbManual.Checked Then rh.TriggerType = RoomHintTriggerTypes.Manual
            If fH.rbTimed.Checked Then rh.TriggerType = RoomHintTriggerTypes.Timed
            If fH.rbKeypad.Checked Then rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
            If fH.rbHAM.Checked Then rh.TriggerType = RoomHintTriggerTypes.HomeAutomation

            Select Case fH.cHAMActionType.SelectedIndex
                Case 1 : rh.HomeAutomationActionType = HaActionTypes.HaSetSwitchOn
                Case 2 : rh.HomeAutomationActionType = HaActionTypes.HaSetSwitchOff
                Case Else : rh.HomeAutomationActionType = HaActionTypes.None
            End Select

            Select Case fH.cHAMSensorType.SelectedIndex
                Case 1 : rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterOpen
                Case 2 : rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterClose
                Case Else : rh.HomeAutomationTriggerType = HaTriggerTypes.None
            End Select

            ' Saving adds rh back after the removal above. A new action is simply added.
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
            ' The tree is rebuilt, so an edited action moves to its new place in name order.
            reloadHints()

        End If

    End Sub

    ''' <summary>
    ''' Turns the "(no action)" combo entry into an empty string and returns any other text
    ''' unchanged.
    ''' </summary>
    Private Function getNoAction(value As String) As String
        If value = "(no action)" Then
            Return ""
        Else
            Return value
        End If
    End Function

    Private Sub btnRemoveScript_Click(sender As Object, e As EventArgs) Handles btnRemoveScript.Click
        removeHintFromTree()
    End Sub

    ''' <summary>
    ''' Asks for confirmation by node text, then removes the action by the GUID in the node's Tag.
    ''' The tree is reloaded only when the removal found it.
    ''' </summary>
    Private Sub removeHintFromTree()

        If tvHints.SelectedNode Is Nothing Then Return

        ' MessageBox.Show returns a DialogResult, which is stored as an Integer and compared with
        ' DialogResult.Yes.
        Dim result As Integer = MessageBox.Show(String.Format("Delete action {0}", tvHints.SelectedNode.Text), "Delete action", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim delGUID As String = tvHints.SelectedNode.Tag

            If removeHintWithGUID(delGUID) Then
                reloadHints()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the action by GUID, deletes its script file if one exists, and removes it from the
    ''' list. It returns False, and deletes nothing, when the GUID is unknown.
    ''' </summary>
    Private Function removeHintWithGUID(delGUID As String) As Boolean

        Dim rh As roomHint = GetRhWithGUID(delGUID)

        If rh Is Nothing Then Return False

        Dim filename As String = ""

        ' The file name follows the trigger type. Manual gives "Manual.<name>.ers", HomeAutomation
        ' gives "Ham.<name>.ers", and None or KeypadEntry give "Action.<name>.ers". Timed uses the
        ' time instead of the name.
        Select Case rh.TriggerType
            Case RoomHintTriggerTypes.Manual : filename = String.Format("Manual.{0}.ers", rh.Name)
            Case RoomHintTriggerTypes.Timed
                Dim sTimedAfter As String = rh.TimedTrigger
                ' Pads to at least three digits. For example, 5 becomes "Timed.005.ers", 120 stays
                ' "Timed.120.ers" and 1200 gives "Timed.1200.ers". Two Timed actions with the same
                ' time map to the same file.
                If sTimedAfter.Length < 3 Then sTimedAfter = sTimedAfter.PadLeft(3, "0"c)
                filename = String.Format("Timed.{0}.ers", sTimedAfter)
            Case RoomHintTriggerTypes.HomeAutomation : filename = String.Format("Ham.{0}.ers", rh.Name)
            Case Else : filename = String.Format("Action.{0}.ers", rh.Name)
        End Select

        ' The path is joined by plain concatenation, so CurrentRoomPath must already end with a
        ' directory separator.
        Dim totalFilename As String = localRoomSingleton.Current.CurrentRoomPath & filename
        If IO.File.Exists(totalFilename) Then
            IO.File.Delete(totalFilename)
        End If

        If rh IsNot Nothing Then
            localRoomSingleton.Current.RoomTemplate.roomHints.Remove(rh)
            Return True
        End If
        Return False

    End Function


    ''' <summary>
    ''' A linear scan that returns the first action whose rhGUID equals the argument, or Nothing
    ''' when none does.
    ''' </summary>
    Private Function GetRhWithGUID(rhGUID As String) As roomHint
        For Each rh In localRoomSingleton.Current.RoomTemplate.roomHints
            If rh.rhGUID = rhGUID Then Return rh
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears the tree and rebuilds it from the template, sorted by name. Each node keeps its
    ''' action's rhGUID in Tag, which the edit and delete paths read.
    ''' </summary>
    Private Sub reloadHints()

        tvHints.Nodes.Clear()

        For Each r As roomHint In (From rh In localRoomSingleton.Current.RoomTemplate.roomHints Order By rh.Name)
            Dim tvnodehint As New TreeNode(r.Name)
            tvnodehint.Tag = r.rhGUID
            tvHints.Nodes.Add(tvnodehint)
        Next
    End Sub


    Private Sub btnIngameVideo_Click(sender As Object, e As EventArgs) Handles btnIngameVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdVideo.FileName
            If IO.File.Exists(filename) Then
                tbIngameVideo.Text = filename
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every clear button hands its own text box to fileUtils.clearFileFromTextbox.
    ''' </summary>
    Private Sub bIntroVideoClear_Click(sender As Object, e As EventArgs) Handles bIntroVideoClear.Click
        fileUtils.clearFileFromTextbox(eIntroVideo)
    End Sub

    Private Sub bAlertSoundClear_Click(sender As Object, e As EventArgs) Handles bAlertSoundClear.Click
        fileUtils.clearFileFromTextbox(eAlertSound)
    End Sub

    Private Sub bBackgroundIntroClear_Click(sender As Object, e As EventArgs) Handles bBackgroundIntroClear.Click
        fileUtils.clearFileFromTextbox(eBackgroundIntro)
    End Sub

    Private Sub bBackgroundStartClear_Click(sender As Object, e As EventArgs) Handles bBackgroundStartClear.Click
        fileUtils.clearFileFromTextbox(eBackgroundStart)
    End Sub

    Private Sub bMusicStartClear_Click(sender As Object, e As EventArgs) Handles bMusicStartClear.Click
        fileUtils.clearFileFromTextbox(eMusicStart)
    End Sub

    Private Sub btnIngameVideoClear_Click(sender As Object, e As EventArgs) Handles btnIngameVideoClear.Click
        fileUtils.clearFileFromTextbox(tbIngameVideo)
    End Sub

    Private Sub bWinVideoClear_Click(sender As Object, e As EventArgs) Handles bWinVideoClear.Click
        fileUtils.clearFileFromTextbox(eWinVideo)
    End Sub

    Private Sub bLoseVideoClear_Click(sender As Object, e As EventArgs) Handles bLoseVideoClear.Click
        fileUtils.clearFileFromTextbox(eLoseVideo)
    End Sub

    ''' <summary>
    ''' The context menu items call the same methods as the buttons and the double-click, so both
    ''' paths behave the same.
    ''' </summary>
    Private Sub tsmAddHint_Click(sender As Object, e As EventArgs) Handles tsmAddHint.Click
        AddHint()
    End Sub

    Private Sub tsmEditHint_Click(sender As Object, e As EventArgs) Handles tsmEditHint.Click
        EditHintFromTree()
    End Sub

    Private Sub tsmDeleteHint_Click(sender As Object, e As EventArgs) Handles tsmDeleteHint.Click
        removeHintFromTree()
    End Sub

    ''' <summary>
    ''' Saves the template before fileUtils.saveRoom, so the export includes the current edits.
    ''' </summary>
    Private Sub btnExportRoom_Click(sender As Object, e As EventArgs) Handles btnExportRoom.Click
        saveRoomTemplate()
        fileUtils.saveRoom()
    End Sub

    ''' <summary>
    ''' Toggles the Z-Wave manager and shows the state ToggleManager returns: True means connected
    ''' and False means closed.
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
End Class
