' Edits one room's template in a tabbed form. On Load, resetWizard decides between demo and
' activated mode, loads every template field into the controls and, if the room enables it, opens
' the hamSingleton manager. Each action that leaves the form or needs current data first calls
' saveRoomTemplate, which copies the controls back into the template, rebuilds its scripts, saves
' the room config and reloads the controls. These actions are closing, preview, play, the script
' editor and adding a hint. The win and lose action combos are rebuilt from the template's hints
' and keep their choice by hint GUID. File pickers and drag-and-drop fill the path boxes, and the
' header preview is redrawn whenever the font, color or header text changes.
Partial Public Class newRoomWizard4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts in demo mode. resetWizard clears it only when the room's slot is an activated one.
    ''' While it stays True, the demo timer runs and the title shows the remaining minutes.
    ''' </summary>
    Private demoMode As Boolean = True
    ''' <summary>
    ''' Drops by one on each demo timer tick. When it reaches 0, the session message is shown and
    ''' the application exits.
    ''' </summary>
    Private demoMinutesRemaining As Integer = 15
    ''' <summary>
    ''' Mirrors the folder that ofdSetInitialDirectories last applied to the image, music and video
    ''' dialogs.
    ''' </summary>
    Private lastChosenInitialDirectory As String = ""

    ''' <summary>
    ''' One-shot guard so the automatic new-script path in Load adds a hint and opens the script
    ''' editor at most once for this form instance.
    ''' </summary>
    Private roomEditorNewScriptDone As Boolean = False

    ''' <summary>
    ''' Set when a launch button has already started the next screen, so Closed does not start the
    ''' main menu as well.
    ''' </summary>
    Private nextScreenStarted As Boolean = False

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' When limitAccess is True, the script editor button is hidden. The new-script path in Load is
    ''' then the other caller of RunAdvancedScriptEditor.
    ''' </summary>
    Public Sub New(limitAccess As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If limitAccess Then btnScriptEditor.Visible = False
    End Sub

    Private Sub newRoomWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' resetWizard must run before the new-script check. The template has to be in the controls
        ' before AddHint calls saveRoomTemplate, which writes the controls back over it.
        resetWizard()

        If startupParametersSingleton.Current().isEditorWizardNewScript Then
            If Not roomEditorNewScriptDone Then
                roomEditorNewScriptDone = True

                UiTab1.SelectedTab = UiTabPage3
                AddHint(True)
                ' RunAdvancedScriptEditor saves again, closes the manager, starts the room with
                ' the script editor switch and then calls Application.Exit.
                RunAdvancedScriptEditor()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both action combos are refilled from the same hint list. Each of them is reset to "(no
    ''' action)" at index 0.
    ''' </summary>
    Private Sub resetComboScripts()
        fillComboWithScripts(cbWinAction)
        fillComboWithScripts(cbLoseAction)
    End Sub

    ''' <summary>
    ''' Keeps the current win and lose choices across a rebuild of the hint list: the selected keys
    ''' go into the template, the combos are refilled, and the keys are looked up again. Example:
    ''' the win action points to a hint with GUID "g1". After the refill, SelectedValue = "g1"
    ''' selects it at its new sorted position. If that hint is gone or is now a clue counter script,
    ''' SelectedValue reads back Nothing and index 0 is chosen.
    ''' </summary>
    Private Sub resetComboScriptsPostActionEdit()
        localRoomSingleton.Current.RoomTemplate.WinAction = ""
        If Not cbWinAction.SelectedItem Is Nothing Then
            ' Index 0 is the "(no action)" entry, so only a later index stores a hint GUID.
            ' Otherwise the action stays "".
            If cbWinAction.SelectedIndex > 0 Then
                Dim kvp As KeyValuePair(Of String, String) = cbWinAction.SelectedItem
                localRoomSingleton.Current.RoomTemplate.WinAction = kvp.Key
            End If
        End If

        localRoomSingleton.Current.RoomTemplate.LoseAction = ""
        If Not cbLoseAction.SelectedItem Is Nothing Then
            If cbLoseAction.SelectedIndex > 0 Then
                Dim kvp As KeyValuePair(Of String, String) = cbLoseAction.SelectedItem
                localRoomSingleton.Current.RoomTemplate.LoseAction = kvp.Key
            End If
        End If

        resetComboScripts()

        ' An empty action needs no lookup, because the refill already left index 0 selected.
        If localRoomSingleton.Current.RoomTemplate.WinAction <> "" Then
            cbWinAction.SelectedValue = localRoomSingleton.Current.RoomTemplate.WinAction
            If cbWinAction.SelectedValue = Nothing Then cbWinAction.SelectedIndex = 0
        End If
        If localRoomSingleton.Current.RoomTemplate.LoseAction <> "" Then
            cbLoseAction.SelectedValue = localRoomSingleton.Current.RoomTemplate.LoseAction
            If cbLoseAction.SelectedValue = Nothing Then cbLoseAction.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds a Key/Value list. The first entry is the "(no action)" item. After it comes every
    ''' hint that is not a clue counter script, ordered by name, with its GUID as the key and its
    ''' name as the display text.
    ''' </summary>
    Private Sub fillComboWithScripts(cb As ComboBox)
        ' The data source is cleared first because a ComboBox's Items cannot be changed while it
        ' is bound to a DataSource.
        cb.DataSource = Nothing
        cb.Items.Clear()

        Dim working As New Dictionary(Of String, String)

        working.Add("", "(no action)")
        For Each rh As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.OrderBy(Function(x) x.Name)
            If Not rh.ClueCounterScript Then
                ' Dictionary.Add throws an ArgumentException on a repeated key, so two hints
                ' sharing one GUID stop the fill here.
                working.Add(rh.rhGUID, rh.Name)
            End If
        Next
        ' Binding through a BindingSource lets DisplayMember and ValueMember address the Value and
        ' Key properties of each KeyValuePair.
        Dim source As New BindingSource(working, Nothing)

        cb.DataSource = source
        cb.DisplayMember = "Value"
        cb.ValueMember = "Key"

        cb.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Example: with activationCount() = 3, slots 1, 2 and 3 leave demo mode. Slot 0 or slot 4
    ''' keeps demo mode and starts the demo timer.
    ''' </summary>
    Private Sub resetWizard()
        Dim maxSlot As Integer = activation.activationCount()
        Dim newSlot As Integer = localRoomSingleton.Current.Slot
        If newSlot > 0 And newSlot <= maxSlot Then
            demoMode = False
        End If

        If demoMode Then demoTimer.Enabled = True
        setFormTitle()

        ' Default colors are set before the first preview. loadRoomTemplate then replaces them
        ' with the template's stored colors, falling back to the same white and black.
        uFontColor.SelectedColor = Color.White
        uBackColor.SelectedColor = Color.Black

        pStart.AllowDrop = True

        refreshAllPreviews()

        ' Fills all controls from the template. The hamSingleton manager is opened only for rooms
        ' with EnableHAM set.
        loadRoomTemplate()
        If localRoomSingleton.Current.EnableHAM Then openHAMControls()

        ' All file dialogs start in the room's own folder until a picked file moves them.
        ofdSetInitialDirectories(localRoomSingleton.Current.CurrentRoomPath)
    End Sub

    ''' <summary>
    ''' Sets one shared starting folder for the image, music and video dialogs, so a file chosen in
    ''' any of them moves all three.
    ''' </summary>
    Private Sub ofdSetInitialDirectories(dir As String)
        ofdImage.InitialDirectory = dir
        ofdMusic.InitialDirectory = dir
        ofdVideo.InitialDirectory = dir
        lastChosenInitialDirectory = dir
    End Sub

    ''' <summary>
    ''' A False result from OpenManager and a thrown exception both show the failure text. Only the
    ''' exception is logged, with its message.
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
    ''' Closes the manager only for rooms that enabled it. By contrast, closeHam closes it
    ''' unconditionally and also updates the status label.
    ''' </summary>
    Private Sub closeHAMControls()
        If localRoomSingleton.Current.EnableHAM Then
            hamSingleton.CloseManager()
        End If
    End Sub

    ''' <summary>
    ''' In demo mode, both the form title and the demo label are written. loadRoomTemplate later
    ''' overwrites the title through updateDialogTitle until the next tick restores it, while the
    ''' label keeps the demo text.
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
    ''' Each tick removes one minute and then refreshes the title and label, so the value shown is
    ''' the count after the decrement.
    ''' </summary>
    Private Sub demoTimer_Tick(sender As Object, e As EventArgs) Handles demoTimer.Tick
        demoMinutesRemaining -= 1
        setFormTitle()
        ' The check is for exactly 0, so the exit path runs on the tick that takes the counter
        ' from 1 to 0.
        If demoMinutesRemaining = 0 Then
            Try
            Catch
            End Try
            ' The message box is modal, so Application.Exit is reached only after the user
            ' dismisses it.
            MessageBox.Show("Thank you for running the Brisazo Software demo." + vbCrLf + String.Format("Please purchase the full version to remove the {0} minute session limitation.", 15), "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Try : Application.Exit()
            Catch
                Try : Application.Exit()
                Catch
                    Application.Exit()
                End Try
            End Try
        End If
    End Sub

    Private Sub updateDialogTitle()
        Me.Text = String.Format("Room editor - {0}", localRoomSingleton.Current.RoomName)
    End Sub

    ''' <summary>
    ''' Copies every template setting into the controls. The action combos are refilled first so the
    ''' stored action keys can be selected by value further down.
    ''' </summary>
    Private Sub loadRoomTemplate()
        updateDialogTitle()

        resetComboScripts()

        nMinutes1.Value = localRoomSingleton.Current.RoomTemplate.RemainingMinutes
        ' Any format other than "HHMMSS" unchecks the hours box, and saveRoomTemplate then writes
        ' "MMSS".
        If localRoomSingleton.Current.RoomTemplate.TimerFormat = "HHMMSS" Then
            cbShowHours.Checked = True
        Else : cbShowHours.Checked = False
        End If
        cbLoopTimer.Checked = localRoomSingleton.Current.RoomTemplate.LoopTimer
        cbAlertAfterGMTimerChange.Checked = localRoomSingleton.Current.RoomTemplate.AlertAfterGMTimerChange

        ' Combo index mapping: 1 is ButtonOnly, 2 is ButtonCounter and 3 is ButtonCounterUp. Index
        ' 0 covers None and any other value. saveRoomTemplate applies the reverse mapping.
        Select Case localRoomSingleton.Current.RoomTemplate.HintType
            Case HintTypes.ButtonOnly : cbHint.SelectedIndex = 1
            Case HintTypes.ButtonCounter : cbHint.SelectedIndex = 2
            Case HintTypes.ButtonCounterUp : cbHint.SelectedIndex = 3
            Case Else : cbHint.SelectedIndex = 0
        End Select
        nNumberOfHints.Value = localRoomSingleton.Current.RoomTemplate.NumberOfHints

        Dim fontName As String = localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily
        ' Creating a FontFamily for a family that is not installed throws. The warning is then
        ' shown, and the font picker keeps its previous selection.
        Try
            pFont.SelectedValue = New FontFamily(fontName)
        Catch
            MessageBox.Show(String.Format("Font not installed on this computer ({0})", fontName), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Colors are stored as strings. When one cannot be converted, white text on black is used.
        uFontColor.SelectedColor = utils.ConvertStringToColor(localRoomSingleton.Current.RoomTemplate.roomFont.ForeColor, Color.White)
        uBackColor.SelectedColor = utils.ConvertStringToColor(localRoomSingleton.Current.RoomTemplate.roomFont.BackColor, Color.Black)
        cbBold.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.IsBold
        cbItalic.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic
        cbShadow.Checked = localRoomSingleton.Current.RoomTemplate.roomFont.dropShadow

        eWelcomeLabel.Text = localRoomSingleton.Current.RoomTemplate.WaitingLabel
        eMusicWaiting.Text = localRoomSingleton.Current.RoomTemplate.WaitingMusicFile
        nMusicWaitingChannel.Value = localRoomSingleton.Current.RoomTemplate.WaitingMusicChannel
        nMusicWaitingVolume.Value = localRoomSingleton.Current.RoomTemplate.WaitingMusicVolume
        eAlertSound.Text = localRoomSingleton.Current.RoomTemplate.AlertSoundFile
        nAlertSoundVolume.Value = localRoomSingleton.Current.RoomTemplate.AlertSoundVolume

        eBackgroundIntro.Text = localRoomSingleton.Current.RoomTemplate.IntroBackgroundImageFile
        ' Any stored type other than Audio selects the video button. The radio state is set before
        ' InitializeIntroMedia runs.
        If localRoomSingleton.Current.RoomTemplate.IntroMediaType = introMediaType.Audio Then rbAudio.Checked = True Else rbVideo.Checked = True
        InitializeIntroMedia()
        eIntroVideo.Text = localRoomSingleton.Current.RoomTemplate.IntroVideoFile
        cbStartTimerAfterIntro.Checked = localRoomSingleton.Current.RoomTemplate.StartTimerAfterIntroVideo

        eHeaderLabel.Text = localRoomSingleton.Current.RoomTemplate.GameHeaderLabel
        eBackgroundStart.Text = localRoomSingleton.Current.RoomTemplate.GameBackgroundImageFile
        eMusicStart.Text = localRoomSingleton.Current.RoomTemplate.GameLoopedMusicFile
        nMusicStartChannel.Value = localRoomSingleton.Current.RoomTemplate.GameLoopedMusicChannel
        nMusicStartVolume.Value = localRoomSingleton.Current.RoomTemplate.GameLoopedMusicVolume
        tbIngameVideo.Text = localRoomSingleton.Current.RoomTemplate.InGameVideoFile
        cbLinkWithIngameVideo.Checked = localRoomSingleton.Current.RoomTemplate.LinkInGameVideoFileWithRoomTimer

        eWinMessage.Text = localRoomSingleton.Current.RoomTemplate.WinMessage
        eWinVideo.Text = localRoomSingleton.Current.RoomTemplate.WinVideoFile
        eLoseMessage.Text = localRoomSingleton.Current.RoomTemplate.LoseMessage
        eLoseVideo.Text = localRoomSingleton.Current.RoomTemplate.LoseVideoFile
        ' The action keys are restored after the refill at the top of this method. A key with no
        ' matching hint falls back to "(no action)".
        If localRoomSingleton.Current.RoomTemplate.WinAction <> "" Then
            cbWinAction.SelectedValue = localRoomSingleton.Current.RoomTemplate.WinAction
            If cbWinAction.SelectedValue = Nothing Then cbWinAction.SelectedIndex = 0
        End If
        If localRoomSingleton.Current.RoomTemplate.LoseAction <> "" Then
            cbLoseAction.SelectedValue = localRoomSingleton.Current.RoomTemplate.LoseAction
            If cbLoseAction.SelectedValue = Nothing Then cbLoseAction.SelectedIndex = 0
        End If

        ' Previews are drawn from the path boxes that were just filled in.
        loadBackgroundImages()
        reloadHints()
    End Sub

    ''' <summary>
    ''' Reverse of loadRoomTemplate. It reads every control into the template, rebuilds the
    ''' template's scripts and saves the room config. It then reloads the controls from the
    ''' template, which also refills the action combos from the current hint list.
    ''' </summary>
    Private Sub saveRoomTemplate()
        ' CInt rounds the Decimal from the NumericUpDown to the nearest integer, with halves going
        ' to the even value; for example, 2.5 becomes 2.
        localRoomSingleton.Current.RoomTemplate.RemainingMinutes = CInt(nMinutes1.Value)
        If cbShowHours.Checked Then
            localRoomSingleton.Current.RoomTemplate.TimerFormat = "HHMMSS"
        Else : localRoomSingleton.Current.RoomTemplate.TimerFormat = "MMSS"
        End If
        localRoomSingleton.Current.RoomTemplate.LoopTimer = cbLoopTimer.Checked
        localRoomSingleton.Current.RoomTemplate.AlertAfterGMTimerChange = cbAlertAfterGMTimerChange.Checked

        ' Defaults to None, so index 0, or no selection at index -1, stores no hint type.
        localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.None
        If cbHint.SelectedIndex = 1 Then localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.ButtonOnly
        If cbHint.SelectedIndex = 2 Then localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.ButtonCounter
        If cbHint.SelectedIndex = 3 Then localRoomSingleton.Current.RoomTemplate.HintType = HintTypes.ButtonCounterUp
        localRoomSingleton.Current.RoomTemplate.NumberOfHints = CInt(nNumberOfHints.Value)

        localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily = getSelectedFontName()
        ' Colors are stored as the signed ARGB integer in text, for example white as "-1" and
        ' black as "-16777216". loadRoomTemplate passes this text to ConvertStringToColor.
        localRoomSingleton.Current.RoomTemplate.roomFont.ForeColor = uFontColor.SelectedColor.ToArgb.ToString
        localRoomSingleton.Current.RoomTemplate.roomFont.BackColor = uBackColor.SelectedColor.ToArgb.ToString
        localRoomSingleton.Current.RoomTemplate.roomFont.IsBold = cbBold.Checked
        localRoomSingleton.Current.RoomTemplate.roomFont.IsItalic = cbItalic.Checked
        localRoomSingleton.Current.RoomTemplate.roomFont.dropShadow = cbShadow.Checked

        localRoomSingleton.Current.RoomTemplate.WaitingLabel = eWelcomeLabel.Text
        localRoomSingleton.Current.RoomTemplate.WaitingMusicFile = eMusicWaiting.Text
        localRoomSingleton.Current.RoomTemplate.WaitingMusicChannel = CInt(nMusicWaitingChannel.Value)
        localRoomSingleton.Current.RoomTemplate.WaitingMusicVolume = CInt(nMusicWaitingVolume.Value)
        localRoomSingleton.Current.RoomTemplate.AlertSoundFile = eAlertSound.Text
        localRoomSingleton.Current.RoomTemplate.AlertSoundVolume = CInt(nAlertSoundVolume.Value)

        localRoomSingleton.Current.RoomTemplate.IntroBackgroundImageFile = eBackgroundIntro.Text
        localRoomSingleton.Current.RoomTemplate.IntroVideoFile = eIntroVideo.Text
        If rbAudio.Checked Then
            localRoomSingleton.Current.RoomTemplate.IntroMediaType = introMediaType.Audio
        Else : localRoomSingleton.Current.RoomTemplate.IntroMediaType = introMediaType.Video
        End If
        localRoomSingleton.Current.RoomTemplate.StartTimerAfterIntroVideo = cbStartTimerAfterIntro.Checked

        localRoomSingleton.Current.RoomTemplate.GameHeaderLabel = eHeaderLabel.Text
        localRoomSingleton.Current.RoomTemplate.GameBackgroundImageFile = eBackgroundStart.Text
        localRoomSingleton.Current.RoomTemplate.GameLoopedMusicFile = eMusicStart.Text
        localRoomSingleton.Current.RoomTemplate.GameLoopedMusicChannel = CInt(nMusicStartChannel.Value)
        localRoomSingleton.Current.RoomTemplate.GameLoopedMusicVolume = CInt(nMusicStartVolume.Value)
        localRoomSingleton.Current.RoomTemplate.InGameVideoFile = tbIngameVideo.Text
        localRoomSingleton.Current.RoomTemplate.LinkInGameVideoFileWithRoomTimer = cbLinkWithIngameVideo.Checked

        localRoomSingleton.Current.RoomTemplate.WinMessage = eWinMessage.Text
        localRoomSingleton.Current.RoomTemplate.WinVideoFile = eWinVideo.Text
        localRoomSingleton.Current.RoomTemplate.LoseMessage = eLoseMessage.Text
        localRoomSingleton.Current.RoomTemplate.LoseVideoFile = eLoseVideo.Text
        ' Index 0, or no selection, stores an empty action. A later index stores the hint GUID key
        ' of the chosen entry.
        localRoomSingleton.Current.RoomTemplate.WinAction = ""
        If Not cbWinAction.SelectedItem Is Nothing Then
            If cbWinAction.SelectedIndex > 0 Then
                Dim kvp As KeyValuePair(Of String, String) = cbWinAction.SelectedItem
                localRoomSingleton.Current.RoomTemplate.WinAction = kvp.Key
            End If
        End If
        localRoomSingleton.Current.RoomTemplate.LoseAction = ""
        If Not cbLoseAction.SelectedItem Is Nothing Then
            If cbLoseAction.SelectedIndex > 0 Then
                Dim kvp As KeyValuePair(Of String, String) = cbLoseAction.SelectedItem
                localRoomSingleton.Current.RoomTemplate.LoseAction = kvp.Key
            End If
        End If

        ' Scripts are rebuilt only after every setting, including the actions, is in the template,
        ' and before the config is saved.
        localRoomSingleton.Current.RoomTemplate.rebuildScripts()

        localRoomSingleton.saveRoomConfig()

        loadRoomTemplate()
    End Sub

    ''' <summary>
    ''' Falls back to "Times New Roman" when the picker has no selection. Otherwise it reads Name
    ''' from the selected value, which loadRoomTemplate sets as a FontFamily.
    ''' </summary>
    Private Function getSelectedFontName() As String
        Dim result As String = "Times New Roman"
        If Not pFont.SelectedValue Is Nothing Then
            result = pFont.SelectedValue.Name
        End If
        Return result
    End Function

    Private Sub eHeaderLabel_TextChanged(sender As Object, e As EventArgs) Handles eHeaderLabel.TextChanged
        refreshAllPreviews()
    End Sub

    ''' <summary>
    ''' In audio mode the music dialog is used, otherwise the video dialog. Either way, the picked
    ''' file must exist before its path is taken and its folder becomes the start folder of all
    ''' dialogs.
    ''' </summary>
    Private Sub bIntroVideo_Click(sender As Object, e As EventArgs) Handles bIntroVideo.Click
        If rbAudio.Checked Then
            If ofdMusic.ShowDialog() = DialogResult.OK Then
                If IO.File.Exists(ofdMusic.FileName) Then
                    ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdMusic.FileName))
                    eIntroVideo.Text = ofdMusic.FileName
                End If
            End If
        Else
            If ofdVideo.ShowDialog() = DialogResult.OK Then
                If IO.File.Exists(ofdVideo.FileName) Then
                    ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdVideo.FileName))
                    eIntroVideo.Text = ofdVideo.FileName
                End If
            End If
        End If
    End Sub

    Private Sub bWinVideo_Click(sender As Object, e As EventArgs) Handles bWinVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdVideo.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdVideo.FileName))
                eWinVideo.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    Private Sub bLoseVideo_Click(sender As Object, e As EventArgs) Handles bLoseVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdVideo.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdVideo.FileName))
                eLoseVideo.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a valid pick, the matching preview image box is redrawn at once.
    ''' </summary>
    Private Sub bBackgroundIntro_Click(sender As Object, e As EventArgs) Handles bBackgroundIntro.Click
        If ofdImage.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdImage.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdImage.FileName))
                eBackgroundIntro.Text = ofdImage.FileName
                graphicsUtils.peviewImage(pbPreviewImage1, eBackgroundIntro.Text)
            End If
        End If
    End Sub

    Private Sub bBackgroundStart_Click(sender As Object, e As EventArgs) Handles bBackgroundStart.Click
        If ofdImage.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdImage.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdImage.FileName))
                eBackgroundStart.Text = ofdImage.FileName
                graphicsUtils.peviewImage(pbPreviewImage2, eBackgroundStart.Text)
            End If
        End If
    End Sub

    Private Sub loadBackgroundImages()
        graphicsUtils.peviewImage(pbPreviewImage1, eBackgroundIntro.Text)
        graphicsUtils.peviewImage(pbPreviewImage2, eBackgroundStart.Text)
    End Sub

    ''' <summary>
    ''' This picker takes the path but leaves the dialogs' start folder unchanged.
    ''' </summary>
    Private Sub bAlertSound_Click(sender As Object, e As EventArgs) Handles bAlertSound.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdMusic.FileName) Then
                eAlertSound.Text = ofdMusic.FileName
            End If
        End If
    End Sub

    Private Sub bMusicStart_Click(sender As Object, e As EventArgs) Handles bMusicStart.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdMusic.FileName) Then
                ofdSetInitialDirectories(IO.Path.GetDirectoryName(ofdMusic.FileName))
                eMusicStart.Text = ofdMusic.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' The game start preview is the only one refreshed here.
    ''' </summary>
    Private Sub refreshAllPreviews()
        refreshStartPreview()
    End Sub

    Private Sub refreshStartPreview()
        refreshPreview(pStart, lStart1, eBackgroundStart.Text)
    End Sub

    ''' <summary>
    ''' Draws the header text over the picture box. The background comes from the back color picker;
    ''' the text color and font come from the font controls, fixed at size 12.
    ''' </summary>
    Private Sub refreshPreview(pb As PictureBox, lb1 As Label, backgroundImage As String)
        With pb
            .BackColor = uBackColor.SelectedColor
        End With
        ' FontStyle starts as Regular (0). With both boxes checked, the third check combines them
        ' as Bold Or Italic.
        Dim fs As FontStyle
        If cbBold.Checked Then fs = FontStyle.Bold
        If cbItalic.Checked Then fs = FontStyle.Italic
        If cbBold.Checked And cbItalic.Checked Then fs = FontStyle.Bold Or FontStyle.Italic
        With lb1
            .Text = eHeaderLabel.Text
            .ForeColor = uFontColor.SelectedColor
            Dim fontName As String = getSelectedFontName()
            .Font = New Font(fontName, 12, fs)
            ' Making the label a child of the picture box places it at the box's top-left corner,
            ' so the header sits over the background.
            .Location = New Point(0, 0)
            .Parent = pb
            ' Invalidate plus Refresh forces an immediate repaint, which runs lStart1_Paint and
            ' with it the optional shadow.
            .Invalidate()
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Clicking shadow, italic or bold redraws the preview.
    ''' </summary>
    Private Sub cbShadow_Click(sender As Object, e As EventArgs) Handles cbShadow.Click, cbItalic.Click, cbBold.Click
        refreshAllPreviews()
    End Sub

    Private Sub pFont_SelectedValueChanged(sender As Object, e As EventArgs) Handles pFont.SelectedValueChanged
        refreshAllPreviews()
    End Sub

    ''' <summary>
    ''' A typed path is picked up when the box loses focus, not on each keystroke.
    ''' </summary>
    Private Sub eBackgroundStart_Leave(sender As Object, e As EventArgs) Handles eBackgroundStart.Leave
        refreshStartPreview()
    End Sub

    ''' <summary>
    ''' Accepts only file drops. For any other data the effect stays None and the drop is refused.
    ''' </summary>
    Private Sub myDragEnter(sender As Object, e As DragEventArgs) Handles eMusicStart.DragEnter, eBackgroundStart.DragEnter, eIntroVideo.DragEnter, eLoseVideo.DragEnter, eWinVideo.DragEnter, tbIngameVideo.DragEnter, eAlertSound.DragEnter, eBackgroundIntro.DragEnter, eMusicWaiting.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' Only the first dropped file is used, and it is written as-is into whichever path box
    ''' received it, with no existence check. Both background previews are then reloaded, whichever
    ''' box it was.
    ''' </summary>
    Private Sub myDragDrop(sender As Object, e As DragEventArgs) Handles eMusicStart.DragDrop, eBackgroundStart.DragDrop, eIntroVideo.DragDrop, eLoseVideo.DragDrop, eWinVideo.DragDrop, tbIngameVideo.DragDrop, eAlertSound.DragDrop, eBackgroundIntro.DragDrop, eMusicWaiting.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim MyFiles() As String = e.Data.GetData(DataFormats.FileDrop)

            If MyFiles.Count > 0 Then
                Dim givenPath As String = MyFiles(0)
                ' The cast relies on every control wired to this handler being a TextBox.
                Dim tb As TextBox = sender
                tb.Text = givenPath
            End If
            loadBackgroundImages()
        End If
    End Sub

    ''' <summary>
    ''' The shadow is drawn on each paint of the label, but only while the shadow box is checked.
    ''' </summary>
    Private Sub lStart1_Paint(sender As Object, e As PaintEventArgs) Handles lStart1.Paint
        If cbShadow.Checked Then
            graphicsUtils.labelShadow(e.Graphics, sender)
        End If
    End Sub

    Private Sub btnScriptEditor_Click(sender As Object, e As EventArgs) Handles btnScriptEditor.Click
        RunAdvancedScriptEditor()
    End Sub

    ''' <summary>
    ''' The template is saved and the manager closed before FileUtils.StartRoom runs with the script
    ''' editor switch and the current slot. The flag is set before Application.Exit ends this
    ''' application.
    ''' </summary>
    Private Sub RunAdvancedScriptEditor()
        saveRoomTemplate()
        closeHam()

        nextScreenStarted = True
        FileUtils.StartRoom("/SCRIPTEDITOR", startupParametersSingleton.Current.Slot, True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Same save-and-close order as the script editor, but the room starts with "/DEBUG" and a
    ''' False flag, and this form stays open.
    ''' </summary>
    Private Sub btnPlayRoom_Click(sender As Object, e As EventArgs) Handles btnPlayRoom.Click
        saveRoomTemplate()
        closeHam()

        FileUtils.StartRoom("/DEBUG", startupParametersSingleton.Current.Slot, False)
    End Sub

    ''' <summary>
    ''' Closes the manager regardless of EnableHAM and marks the status label as closed.
    ''' </summary>
    Private Sub closeHam()
        hamSingleton.CloseManager()
        lHAMStatus.Text = "Z-Wave closed."
        lHAMStatus.BackColor = Color.Maroon
    End Sub

    ''' <summary>
    ''' Saves first so the preview reads the current template. The wizard is hidden while the modal
    ''' preview runs, and the preview is disposed before the wizard is shown again.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        saveRoomTemplate()
        Dim preview As New formClient(radPreviewMode.RoomWizard)
        preview.SceneHeaderObject = localRoomSingleton.Current.RoomTemplate.headerLabel
        preview.SceneTimerObject = localRoomSingleton.Current.RoomTemplate.timerLabel
        preview.SceneMessageObject = localRoomSingleton.Current.RoomTemplate.messageLabel
        preview.SceneVideoObject = localRoomSingleton.Current.RoomTemplate.videoLabel
        preview.FollowUpSubtimerObject = localRoomSingleton.Current.RoomTemplate.subtimerLabel
        preview.SceneImageObject = localRoomSingleton.Current.RoomTemplate.imageLabel

        Me.Hide()
        preview.ShowDialog()
        preview.Dispose()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Every close writes the controls back into the template and saves the config. The manager is
    ''' closed only when the room enabled it.
    ''' </summary>
    Private Sub newRoomWizard4_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        saveRoomTemplate()
        closeHAMControls()
    End Sub


    Private Sub btnAddScript_Click(sender As Object, e As EventArgs) Handles btnAddScript.Click
        AddHint(True)
    End Sub

    ''' <summary>
    ''' Saves first so the hint count and the cloned room font and labels match the controls. The
    ''' new hint is named by count, for example "Action 5" when four hints exist, and is then passed
    ''' to EditHint.
    ''' </summary>
    Private Sub AddHint(isAutogenHint As Boolean)
        saveRoomTemplate()

        Dim rh As New roomHint()
        rh.AutoGenerateScriptCode = isAutogenHint
        rh.Name = String.Format("Action {0}", localRoomSingleton.Current.RoomTemplate.roomHints.Count + 1)
        rh.SceneFont = localRoomSingleton.Current.RoomTemplate.roomFont.Clone()
        ' The cloned font always has its colors blanked. Header, message and subtimer keep their
        ' colors only when OverrideDefaultSettings is set. Timer, video and image are cloned
        ' unchanged.
        rh.SceneFont.BackColor = ""
        rh.SceneFont.ForeColor = ""

        rh.SceneHeaderObject = localRoomSingleton.Current.RoomTemplate.headerLabel.Clone()
        If Not rh.SceneHeaderObject.OverrideDefaultSettings Then
            rh.SceneHeaderObject.ForeColor = ""
            rh.SceneHeaderObject.BackColor = ""
        End If

        rh.SceneTimerObject = localRoomSingleton.Current.RoomTemplate.timerLabel.Clone()

        rh.SceneMessageObject = localRoomSingleton.Current.RoomTemplate.messageLabel.Clone()
        If Not rh.SceneMessageObject.OverrideDefaultSettings Then
            rh.SceneMessageObject.ForeColor = ""
            rh.SceneMessageObject.BackColor = ""
        End If

        rh.FollowUpSubtimerObject = localRoomSingleton.Current.RoomTemplate.subtimerLabel.Clone()
        If Not rh.FollowUpSubtimerObject.OverrideDefaultSettings Then
            rh.FollowUpSubtimerObject.ForeColor = ""
            rh.FollowUpSubtimerObject.BackColor = ""
        End If

        rh.SceneVideoObject = localRoomSingleton.Current.RoomTemplate.videoLabel.Clone()
        rh.SceneImageObject = localRoomSingleton.Current.RoomTemplate.imageLabel.Clone()
        EditHint(rh, False)
    End Sub
End Class
