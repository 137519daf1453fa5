' Holds one room's game settings, screen layout and trigger list, and turns them into script files
' whose lines are ":autogen:" commands. rebuildScripts drives the whole process. It rewrites the
' script of each generated trigger, registers and writes the Create/Press pair for the hint button
' when hints are on, and then writes the fixed General.*.ers scripts from the private build
' functions. Building also changes the template: each media path is replaced by what
' FileUtils.ImportResource returns, and setLabelFont copies the room font into labels that do not
' override it. The hint button pair must be registered before General.Start.ers is built, because
' that script reads DefaultHintButtonCreateGUID.
Imports System.IO

Public Class localRoomTemplate
    ''' <summary>
    ''' Set from the clock when an instance is created; nothing in this class updates it afterwards.
    ''' </summary>
    Public Property lastChanged As Date = Now

    ' TAB CONTROL PAGE GAME ROOM
    ' Styles
    Public Property RemainingMinutes As Integer = 60
    ''' <summary>
    ''' Passed unchanged and quoted into the reset script's TimerFormat command.
    ''' </summary>
    Public Property TimerFormat As String = "MMSS" ' HHMMSS, MMSS

    ''' <summary>
    ''' When True the reset script adds a LoopTimer command; when False no timer loop line is
    ''' written.
    ''' </summary>
    Public Property LoopTimer As Boolean = False
    ''' <summary>
    ''' Read by buildScriptAfterManualTimerManipulation to decide whether an Alert command is
    ''' written.
    ''' </summary>
    Public Property AlertAfterGMTimerChange As Boolean = True
    ''' <summary>
    ''' Imported and overwritten while the reset script is built; an empty value means no
    ''' SetAlertFile command, so the volume below is then not written anywhere.
    ''' </summary>
    Public Property AlertSoundFile As String = ""
    Public Property AlertSoundVolume As Integer = 100
    ''' <summary>
    ''' Any value other than HintTypes.None turns on the hint button files, the HintTokens seed in
    ''' the reset script and the button start-up call in the start script.
    ''' </summary>
    Public Property HintType As HintTypes = 0
    ''' <summary>
    ''' Initial value written to the HintTokens variable by the reset script; the Press script then
    ''' counts it down or up depending on HintType.
    ''' </summary>
    Public Property NumberOfHints As Integer = 0

    ''' <summary>
    ''' Header caption set by the reset script and replaced by GameHeaderLabel when the start script
    ''' runs.
    ''' </summary>
    Public Property WaitingLabel As String = "Get ready... "
    Public Property WaitingMusicFile As String = ""
    ''' <summary>
    ''' Zero means the channel argument is left out of PlayAudioFile; any other value is appended
    ''' after the loop flag. GameLoopedMusicChannel follows the same rule.
    ''' </summary>
    Public Property WaitingMusicChannel As Integer = 0
    Public Property WaitingMusicVolume As Integer = 100

    Public Property IntroBackgroundImageFile As String = ""
    Public Property IntroVideoFile As String = ""
    ''' <summary>
    ''' Chooses between the audio and video play commands in the intro script; any value other than
    ''' Audio is played as video.
    ''' </summary>
    Public Property IntroMediaType As introMediaType = introMediaType.Video
    ''' <summary>
    ''' Switches the intro command, audio or video, to its AndStartTimer form.
    ''' </summary>
    Public Property StartTimerAfterIntroVideo As Boolean = False

    Public Property GameHeaderLabel As String = "Time remaining"
    Public Property GameBackgroundImageFile As String = ""
    Public Property GameLoopedMusicFile As String = ""
    Public Property GameLoopedMusicChannel As Integer = 0
    Public Property GameLoopedMusicVolume As Integer = 100
    Public Property InGameVideoFile As String = ""
    Public Property LinkInGameVideoFileWithRoomTimer As Boolean = False

    ''' <summary>
    ''' Empty win or lose messages and actions each suppress their command; a non-empty action is
    ''' emitted as RunScript with the value as the script name.
    ''' </summary>
    Public Property WinMessage As String = "CONGRATULATIONS!#You escaped the room!"
    Public Property WinVideoFile As String = ""
    Public Property WinAction As String = ""
    Public Property LoseMessage As String = "You FAILED and are doomed#to roam here FOREVER!"
    Public Property LoseVideoFile As String = ""
    Public Property LoseAction As String = ""


    ' START DESIGNER TEMPLATES
    ' TAB CONTROL PAGE DESIGN
    Public Property roomFont As New localRoomLayoutLabelObject("Times New Roman", False, False, False, Color.White.Name, Color.Black.Name)
    ''' <summary>
    ''' Default layout for each screen element; the reset script writes location and size for
    ''' header, timer, subtimer and message, and fonts for those four plus buttons.
    ''' </summary>
    Public Property headerLabel As New localRoomLayoutLabelObject(labelTypes.lblHeader, 0, 0, 100, 8, 24, "", "MiddleCenter")
    Public Property timerLabel As New localRoomLayoutLabelObject(labelTypes.lblTimer, 0, 10, 100, 20, 48, "", "TopCenter")
    Public Property messageLabel As New localRoomLayoutLabelObject(labelTypes.lblMessage, 0, 30, 100, 70, 32, "", "TopCenter")
    Public Property videoLabel As New localRoomLayoutLabelObject(labelTypes.lblVideoControl, 1, 80, 33, 20, 24, "", "TopCenter")
    Public Property imageLabel As New localRoomLayoutLabelObject(labelTypes.lblImage, 34, 80, 33, 20, 24, "", "TopCenter")
    Public Property subtimerLabel As New localRoomLayoutLabelObject(labelTypes.lblSubtimer, 65, 80, 33, 20, 48, "", "TopCenter")
    ''' <summary>
    ''' Only its font is written by the builders here; no builder writes its location or size.
    ''' </summary>
    Public Property buttonLabel As New localRoomLayoutLabelObject(labelTypes.lblButton, 0, 0, 0, 0, 24, "", "TopCenter")

    ' START SCRIPTING TEMPLATES
    ' TAB CONTROL PAGE TRIGGERS/SCRIPTS
    Public Property roomHints As New List(Of roomHint)

    ''' <summary>
    ''' Filled with the Name of the Create entry when rebuildScripts registers it. buildScriptStart
    ''' emits RunScript with this value, so it has to be set before General.Start.ers is built; it
    ''' keeps its stored value when the entry already exists.
    ''' </summary>
    Public Property DefaultHintButtonCreateGUID As String = ""
    ''' <summary>
    ''' Filled the same way for the Press entry; no builder in this class reads it.
    ''' </summary>
    Public Property DefaultHintButtonPressGUID As String = ""


    ' EXECUTION FUNCTIONS
    Public Sub rebuildScripts()
        ' Write all current room hint scripts to the rooms folder
        Try
            ' Only generated triggers are rewritten, and all others keep their files. The old
            ' file, located from the trigger's rhGUID, is deleted first and then written again
            ' from buildHintScript.
            For Each rh As roomHint In roomHints
                If rh.AutoGenerateScriptCode Or rh.ClueCounterScript = True Then
                    Dim deleteScriptName As String = FileUtils.GetRoomResource(rh.rhGUID, Nothing)
                    If File.Exists(deleteScriptName) Then File.Delete(deleteScriptName)
                    FileUtils.RegenerateFile(rh.rhGUID, buildHintScript(rh), True)
                End If
            Next
        Catch ex As Exception
            ' A failure in this loop is logged and ends the whole rebuild, so none of the hint
            ' button or General scripts are written. The later RegenerateFile calls sit outside
            ' the Try, so their exceptions reach the caller.
            logUtils.Current.log($"An error occured while writing to files.{vbNewLine}Please make sure you have sufficient rights to access this folder.{vbNewLine + ex.Message}", True)
            Exit Sub
        End Try

        ' Autogenerate hint button files if hints are enabled
        If HintType <> HintTypes.None Then
            ' These names must match the ones buildHintScript uses for clue counter changes, which
            ' call RemoveButton with the base name and call the Create script by name.
            Dim hintbuttonBase As String = "AutoGeneratedHintButton"
            Dim hintButtonCreate As String = hintbuttonBase & ".Create"
            Dim hintButtonPress As String = hintbuttonBase & ".Press"

            ' First, write Create script + add to trigger list if it does not exist
            Dim hintButtonCreateExists As Boolean = False
            ' Linear scan by Name; if any entry matches, even one of several duplicates, the
            ' Create entry is treated as present and nothing is added.
            For Each rh As roomHint In roomHints
                If rh.Name = hintButtonCreate Then
                    hintButtonCreateExists = True
                End If
            Next

            ' The new entry is added to the room singleton's template list and flagged
            ' ClueCounterScript, and its Name is what gets stored as the default Create reference.
            If hintButtonCreateExists = False Then
                ' Add Create action to trigger list
                Dim newRoomHint As New roomHint
                newRoomHint.Name = hintButtonCreate
                newRoomHint.TriggerType = RoomHintTriggerTypes.None
                newRoomHint.ClueCounterScript = True

                localRoomSingleton.Current.RoomTemplate.roomHints.Add(newRoomHint)
                DefaultHintButtonCreateGUID = newRoomHint.Name
            End If

            ' The Create file is written on every rebuild, whether or not the entry was just
            ' added, so a change of HintType changes the caption. The button it adds runs the
            ' Press script.
            FileUtils.RegenerateFile(hintButtonCreate, buildHintButtonCreate(hintbuttonBase, hintButtonPress), True)

            ' Also create Press script + add to trigger list if it does not exist
            Dim hintButtonPressExists As Boolean = False
            ' Same check-then-add for the Press entry, keyed on the Press name.
            For Each rh As roomHint In roomHints
                If rh.Name = hintButtonPress Then
                    hintButtonPressExists = True
                End If
            Next

            If hintButtonPressExists = False Then
                ' Add Press action to trigger list
                Dim newRoomHint As New roomHint
                newRoomHint.Name = hintButtonPress
                newRoomHint.TriggerType = RoomHintTriggerTypes.None
                newRoomHint.ClueCounterScript = True

                localRoomSingleton.Current.RoomTemplate.roomHints.Add(newRoomHint)
                DefaultHintButtonPressGUID = newRoomHint.Name
            End If

            ' The Press script receives the Create name so it can put the button back after a
            ' press.
            FileUtils.RegenerateFile(hintButtonPress, buildHintButtonPress(hintbuttonBase, hintButtonCreate), True)
        End If

        ' now write standard scripts to local room resource folder
        FileUtils.RegenerateFile("General.Reset.ers", buildScriptReset(), True)
        FileUtils.RegenerateFile("General.Intro.ers", buildScriptIntro(), True)
        FileUtils.RegenerateFile("General.Start.ers", buildScriptStart(), True)
        FileUtils.RegenerateFile("General.Win.ers", buildScriptWin(), True)
        FileUtils.RegenerateFile("General.Lose.ers", buildScriptLose(), True)
        FileUtils.RegenerateFile("General.InstaLose.ers", buildScriptInstaLose(), True)


        ' Contains an Alert and a video resync line only when those settings ask for them, so it
        ' can be empty.
        FileUtils.RegenerateFile("General.AfterTimerManipulation.ers", buildScriptAfterManualTimerManipulation(), True)
        FileUtils.RegenerateFile("General.AfterTimerChange.ers", buildScriptAfterTimerChange(), True)
        FileUtils.RegenerateFile("General.AfterLoadSnapshot.ers", buildScriptAfterLoadSnapshot(), True)
        FileUtils.RegenerateFile("General.AfterManualMessage.ers", buildScriptafterManualMessage(), True)
    End Sub

    ''' <summary>
    ''' Builds the one-line Create script that adds the hint button. buttonName is the button's id
    ''' and buttonScript is the script it runs when pressed. The caption is the plain default unless
    ''' HintType is one of the two counter types, which put the literal text [HintTokens] in it.
    ''' </summary>
    Private Function buildHintButtonCreate(buttonName As String, buttonScript As String)
        Dim script As New List(Of String)


        Dim fullButtonCaption As String = "Ask clue" ' default value
        If HintType = HintTypes.ButtonCounter Then fullButtonCaption = $"Clues remaining ([HintTokens])"
        If HintType = HintTypes.ButtonCounterUp Then fullButtonCaption = $"Clues asked ([HintTokens])"

        script.Add($":autogen:AddButton(""{buttonName}""; ""{fullButtonCaption}""; """"; 10; 10; 200; 100; ""{buttonScript}"")")

        Return script
    End Function

    ''' <summary>
    ''' Builds the Press script. It always alerts the server first. For the two counter types it
    ''' then changes HintTokens by one, removes the button, and runs buttonScript (the Create
    ''' script) again only while HintTokens is above zero. Other hint types get only the alert and
    ''' no RemoveButton line.
    ''' </summary>
    Private Function buildHintButtonPress(buttonName As String, buttonScript As String)
        Dim script As New List(Of String)

        script.Add($":autogen:AlertServerOnly(""ACTION REQUIRED - CLUE WAS REQUESTED!"")")

        ' For Button counter - decrease with one
        If HintType = HintTypes.ButtonCounter Then
            script.Add($":autogen:DecreaseVariable(HintTokens;1)")
            script.Add($":autogen:RemoveButton(""{buttonName}"")")
            ' Example with NumberOfHints 2: the first press leaves 1, so the button is created
            ' again; the second press leaves 0, the comparison fails and the button stays removed.
            script.Add($":autogen:CompareVariable(HintTokens;>;0;""{buttonScript}"";"""")")
        End If

        ' The counting-up type emits the same three steps with an increase in place of the
        ' decrease.
        If HintType = HintTypes.ButtonCounterUp Then
            script.Add($":autogen:IncreaseVariable(HintTokens;1)")
            script.Add($":autogen:RemoveButton(""{buttonName}"")")
            script.Add($":autogen:CompareVariable(HintTokens;>;0;""{buttonScript}"";"""")")
        End If

        Return script
    End Function


    ''' <summary>
    ''' Turns one trigger's settings into its command list in a fixed order: keycode removal, screen
    ''' clearing, stopping media, background, audio, font, label layout and fonts, message, image,
    ''' video, alerts and printing, external calls, timer changes, clue counter, statistics, win or
    ''' lose, and finally any follow-up script.
    ''' </summary>
    Private Function buildHintScript(rh As roomHint) As List(Of String)
        Dim script As New List(Of String)

        ' Handle special autogeneration when triggertype is "keypad" - the autogenerated scripts need the keycode info form the trigger itself
        If rh.TriggerType = RoomHintTriggerTypes.KeypadEntry Then
            ' Emitted first, and only for keypad triggers with the flag set, using the trigger's
            ' own keycode.
            If rh.KeypadRemoveKeyAfterCorrectEntry Then script.Add($":autogen:RemoveKeyCode(""{rh.KeypadTrigger}"")")
        End If

        ' Each clear level includes the one before it: messages and image, then also buttons, then
        ' also the background image. Any other value emits nothing.
        Select Case rh.SceneClearScreen
            Case ClearScreenActions.ClearMessageImage
                script.Add($":autogen:ClearMessages")
                script.Add($":autogen:ClearImage")
            Case ClearScreenActions.ClearMessageImageButtons
                script.Add($":autogen:ClearMessages")
                script.Add($":autogen:ClearImage")
                script.Add($":autogen:RemoveAllButtons")
            Case ClearScreenActions.ClearAll
                script.Add($":autogen:ClearMessages")
                script.Add($":autogen:ClearImage")
                script.Add($":autogen:RemoveAllButtons")
                script.Add($":autogen:ClearScreenBackgroundImage")
        End Select

        If rh.SceneStopAudioVideo Then
            script.Add($":autogen:StopAllAudio")
            script.Add($":autogen:StopVideoFile")
        End If

        ' An empty string emits no background command.
        If rh.SceneBackground <> "" Then script.Add($":autogen:SetScreenBackgroundImage(""{rh.SceneBackground}"")")


        ' Example: file "a.mp3", volume 80, channel 2 and loop off give PlayAudioFile("a.mp3"; 80;
        ' False ; 2). Channel 0 drops the last part, and looped audio is preceded by StopAllAudio.
        If rh.AudioFileAction <> "" Then
            Dim channelString As String = ""
            If rh.AudioChannelAction <> 0 Then
                channelString = $"; {rh.AudioChannelAction}"
            End If

            If rh.AudioFileLoop Then
                script.Add($":autogen:StopAllAudio")
                script.Add($":autogen:PlayAudioFile(""{rh.AudioFileAction}""; {rh.AudioVolumeAction}; True {channelString})")
            Else
                script.Add($":autogen:PlayAudioFile(""{rh.AudioFileAction}""; {rh.AudioVolumeAction}; False {channelString})")
            End If
        End If

        ' The bold, italic and shadow flags are each written with an explicit True or False, so
        ' every flag is set whichever way it is stored.
        If rh.SetSceneFont Then
            script.Add($":autogen:SetFontFamily(""{rh.SceneFont.FontFamily}"")")
            If rh.SceneFont.IsBold Then script.Add($"SetFontBold(True)") Else script.Add($"SetFontBold(False)")
            If rh.SceneFont.IsItalic Then script.Add($"SetFontItalic(True)") Else script.Add($"SetFontItalic(False)")
            If rh.SceneFont.dropShadow Then script.Add($"SetFontShadow(True)") Else script.Add($"SetFontShadow(False)")
            script.Add($":autogen:SetScreenBackColor(""{rh.SceneFont.BackColor}"")")
            script.Add($":autogen:SetFontColor(""{rh.SceneFont.ForeColor}""; ""transparent"")")
        End If

        ' Location and size for header, timer, subtimer and message are written only when
        ' ChangeLabelLocations is set; each font is written on its own when that label overrides
        ' defaults.
        If rh.ChangeLabelLocations Then
            script.Add(setLabelLocationSize(rh.SceneHeaderObject, "SetHeaderLocationSize"))
        End If
        ' setLabelFont is only reached here for labels that override defaults, so it does not copy
        ' the room font into the trigger's labels.
        If rh.SceneHeaderObject.OverrideDefaultSettings Then
            script.Add(setLabelFont(rh.SceneHeaderObject, "SetHeaderFont"))
        End If
        If rh.SceneHeaderText <> "" Then
            script.Add($":autogen:SetHeaderCaption(""{rh.SceneHeaderText}"")")
        End If

        If rh.ChangeLabelLocations Then
            script.Add(setLabelLocationSize(rh.SceneTimerObject, "SetTimerLocationSize"))
        End If
        If rh.SceneTimerObject.OverrideDefaultSettings Then script.Add(setLabelFont(rh.SceneTimerObject, "SetTimerFont"))

        If rh.ChangeLabelLocations Then script.Add(setLabelLocationSize(rh.FollowUpSubtimerObject, "SetSubtimerLocationSize"))
        If rh.FollowUpSubtimerObject.OverrideDefaultSettings Then script.Add(setLabelFont(rh.FollowUpSubtimerObject, "SetSubtimerFont"))

        If rh.ChangeLabelLocations Then script.Add(setLabelLocationSize(rh.SceneMessageObject, "SetMessageLocationSize"))
        If rh.SceneMessageObject.OverrideDefaultSettings Then script.Add(setLabelFont(rh.SceneMessageObject, "SetMessageFont"))

        ' The message label's fore colour is passed as a second argument only when it is
        ' non-empty; otherwise the one-argument form is used.
        If rh.MessageTextAction <> "" Then
            If rh.SceneMessageObject.ForeColor <> "" Then
                script.Add($":autogen:SetMessage(""{rh.MessageTextAction}""; ""{rh.SceneMessageObject.ForeColor}"")")
            Else
                script.Add($":autogen:SetMessage(""{rh.MessageTextAction}"")")
            End If
        End If

        ' A full-screen image first sets the image area to the whole screen, and otherwise no
        ' image location line is written. Flicker is added after SetImage with the stored
        ' interval.
        If rh.ImageFileAction <> "" Then
            If rh.FullScreenImageAction Then
                script.Add($":autogen:SetImageLocationSize(0; 0; 100%; 100%)")
            End If

            script.Add($":autogen:SetImage(""{rh.ImageFileAction}"")")

            If rh.FlickeringImage Then
                script.Add($":autogen:FlickerImage({rh.FlickeringImageInterval})")
            End If
        End If

        ' A video always gets a location command, either full screen or the trigger's own video
        ' label layout, even when ChangeLabelLocations is off.
        If rh.VideoFileAction <> "" Then
            If rh.SceneVideoFullscreen Then
                script.Add($":autogen:SetVideoLocationSize(0; 0; 100%; 100%)")
            Else
                script.Add(setLabelLocationSize(rh.SceneVideoObject, "SetVideoLocationSize"))
            End If

            If rh.SceneVideoLoop Then
                script.Add($":autogen:PlayVideoFile(""{rh.VideoFileAction}""; True)")
            Else
                script.Add($":autogen:PlayVideoFile(""{rh.VideoFileAction}""; False)")
            End If
        End If

        If rh.GMMessage <> "" Then script.Add($":autogen:AlertServerOnly(""{rh.GMMessage}"")")
        If rh.PrintFileAction <> "" Then
            ' Both emits the client and then the server print command.
            If rh.PrintFileActionLocation = printFileLocation.Client Or rh.PrintFileActionLocation = printFileLocation.Both Then script.Add($":autogen:PrintDocumentOnClient(""{rh.PrintFileAction}"")")
            If rh.PrintFileActionLocation = printFileLocation.Server Or rh.PrintFileActionLocation = printFileLocation.Both Then script.Add($":autogen:PrintDocumentOnServer(""{rh.PrintFileAction}"")")
        End If
        If rh.APICall <> "" Then
            script.Add($":autogen:APICall(""{rh.APICall}"")")
        End If
        ' Emitted only when an address is set; the subject and message are inserted as they are,
        ' even when empty.
        If rh.EmailActionAddress <> "" Then script.Add($":autogen:SendSMTPEmailOnServer(""{rh.EmailActionAddress}"";""{rh.EmailActionSubject}"";""{rh.EmailActionMessage}"")")

        If rh.BroadcastMessageTextAction <> "" Then
            Dim deviceString As String = ""
            ' Device id 0 means no prefix; for example id 3 and command "open" give "3;open".
            If rh.ExternalDeviceID <> 0 Then deviceString = $"{rh.ExternalDeviceID};"
            script.Add($":autogen:BroadcastExternalControllerCommand(""{deviceString}{rh.BroadcastMessageTextAction}"")")
        End If


        If rh.HomeAutomationAction <> "" Then
            ' Only the three listed action types emit a line; any other type with a non-empty
            ' action emits nothing.
            Select Case rh.HomeAutomationActionType
                Case HaActionTypes.HaSetSwitchOn
                    script.Add($":autogen:HaSetSwitch(""{rh.HomeAutomationAction}""; True)")
                Case HaActionTypes.HaSetSwitchOff
                    script.Add($":autogen:HaSetSwitch(""{rh.HomeAutomationAction}""; False)")
                Case HaActionTypes.HaToggleSwitch
                    script.Add($":autogen:HaToggleSwitch(""{rh.HomeAutomationAction}"")")
            End Select
        End If

        ' Minutes and seconds are handled separately, and both may be emitted. A negative value is
        ' turned into its size for the decrease command, so ChangeTimer -5 gives
        ' DecreaseRemainingTimeMinutes(5).
        If rh.ChangeTimer <> 0 Then
            If rh.ChangeTimer > 0 Then script.Add($":autogen:IncreaseRemainingTimeMinutes({rh.ChangeTimer})")
            If rh.ChangeTimer < 0 Then
                Dim absChange As Integer = rh.ChangeTimer * -1
                script.Add($":autogen:DecreaseRemainingTimeMinutes({absChange})")
            End If
        End If
        If rh.ChangeTimerSeconds <> 0 Then
            If rh.ChangeTimerSeconds > 0 Then script.Add($":autogen:IncreaseRemainingTimeSeconds({rh.ChangeTimerSeconds})")
            If rh.ChangeTimerSeconds < 0 Then
                Dim absChangeSeconds As Integer = rh.ChangeTimerSeconds * -1
                script.Add($":autogen:DecreaseRemainingTimeSeconds({absChangeSeconds})")
            End If
        End If
        ' Zero or a negative value means no jump line.
        If rh.JumpToTimer > 0 Then script.Add($":autogen:JumpToTimer({rh.JumpToTimer})")

        ' Handle automated clues_avialable variable updates
        Dim hintButtonBase As String = "AutoGeneratedHintButton"
        Dim hintButtonCreate As String = hintButtonBase & ".Create"
        Dim hintButtonPress As String = hintButtonBase & ".Press"

        ' Value 1 decreases HintTokens and 2 increases it by one, each followed by the same
        ' remove-then-maybe-recreate steps as the Press script. Any other value leaves HintTokens
        ' alone.
        Select Case rh.ClueCounterChange
            Case 1
                script.Add($":autogen:DecreaseVariable(HintTokens;1)")
                script.Add($":autogen:RemoveButton(""{hintButtonBase}"")")
                script.Add($":autogen:CompareVariable(HintTokens;>;0;""{hintButtonCreate}"";"""")")
            Case 2
                script.Add($":autogen:IncreaseVariable(HintTokens;1)")
                script.Add($":autogen:RemoveButton(""{hintButtonBase}"")")
                script.Add($":autogen:CompareVariable(HintTokens;>;0;""{hintButtonCreate}"";"""")")
        End Select


        If rh.StrikeThroughClues Then script.Add($":autogen:StrikeThroughClues")

        If rh.TrackStatistics Then script.Add($":autogen:SaveScriptCountToSessionStats")

        ' Win or lose comes after every other action line, so those lines precede it in the file.
        Select Case rh.EndGameAction
            Case endGameActions.Win : script.Add($":autogen:WinRoom")
            Case endGameActions.Lose : script.Add($":autogen:LoseRoom")
        End Select

        ' The follow-up comes last. A positive delay becomes RunTimedScript with this trigger's
        ' Name as the first argument, and zero becomes RunScript. A negative delay or an empty
        ' follow-up name emits nothing.
        If rh.StopAfterSeconds > 0 Then
            If rh.FollowUpScript <> "" Then script.Add($":autogen:RunTimedScript(""{rh.Name}""; ""{rh.FollowUpScript}"";{rh.StopAfterSeconds})")
        End If
        If rh.StopAfterSeconds = 0 Then
            If rh.FollowUpScript <> "" Then script.Add($":autogen:RunScript(""{rh.FollowUpScript}"")")
        End If

        Return script
    End Function

    ''' <summary>
    ''' Minutes left after iMinutes are taken off RemainingMinutes, floored at zero. With
    ''' RemainingMinutes 60, iMinutes 15 gives 45 and iMinutes 75 gives 0.
    ''' </summary>
    Private Function calcMinutes(iMinutes As Integer) As Integer
        Dim tmpReturn As Integer = RemainingMinutes - iMinutes
        If tmpReturn < 0 Then tmpReturn = 0
        Return tmpReturn
    End Function

    ''' <summary>
    ''' Zero-pads the result of calcMinutes to at least three digits: 45 becomes "045", 0 becomes
    ''' "000", and 120 stays "120". The Integer is converted to String on assignment.
    ''' </summary>
    Private Function getMinutesString(iMinutes As Integer) As String
        Dim tmpReturn As String = calcMinutes(iMinutes)

        ' Pad with zeroes
        If tmpReturn.Length < 3 Then tmpReturn = tmpReturn.PadLeft(3, "0"c)

        Return tmpReturn
    End Function


    ''' <summary>
    ''' Builds General.Reset.ers. The alert sound, intro background and waiting music are imported
    ''' first and written back to their properties. The script then clears timed scripts, buttons,
    ''' keycodes and objects, sets the timer, alert and hint count, lays out and styles the labels,
    ''' sets the waiting caption and starts the waiting music on loop.
    ''' </summary>
    Private Function buildScriptReset() As List(Of String)
        ' Check the media resources and import to room core if needed
        Dim checkAlertSoundFile As String = FileUtils.ImportResource(AlertSoundFile, importRule.SilentOverwrite, "", "", False)
        AlertSoundFile = checkAlertSoundFile
        Dim checkIntroBackgroundImageFile As String = FileUtils.ImportResource(IntroBackgroundImageFile, importRule.SilentOverwrite, "", "", False)
        IntroBackgroundImageFile = checkIntroBackgroundImageFile

        Dim checkWaitingMusicFile As String = FileUtils.ImportResource(WaitingMusicFile, importRule.SilentOverwrite, "", "", False)
        WaitingMusicFile = checkWaitingMusicFile

        Dim script As New List(Of String)


        script.Add($":autogen:StopAllTimedScripts")
        script.Add($":autogen:RemoveAllButtons")
        script.Add($":autogen:RemoveAllKeyCodes")
        script.Add($":autogen:ClearKeyCodeNotFoundScript")
        script.Add($":autogen:ClearAllObjects")
        script.Add($":autogen:InitialRemainingTimeMinutes({RemainingMinutes})")
        If LoopTimer Then script.Add($":autogen:LoopTimer")
        script.Add($":autogen:TimerFormat(""{TimerFormat}"")")
        If AlertSoundFile <> "" Then script.Add($":autogen:SetAlertFile(""{AlertSoundFile}"";{AlertSoundVolume})")
        ' HintTokens is set to NumberOfHints in every reset script, so each reset restores the
        ' full count.
        If HintType <> HintTypes.None Then script.Add($":autogen:SetVariable(HintTokens;{NumberOfHints})")

        ' Set default fonts and waiting label times
        script.Add($":autogen:SetScreenBackColor(""{roomFont.BackColor}"")")
        If checkIntroBackgroundImageFile <> "" Then script.Add($":autogen:SetScreenBackgroundImage(""{checkIntroBackgroundImageFile}"")")

        script.Add(setLabelLocationSize(headerLabel, "SetHeaderLocationSize"))
        script.Add(setLabelLocationSize(timerLabel, "SetTimerLocationSize"))
        script.Add(setLabelLocationSize(subtimerLabel, "SetSubtimerLocationSize"))
        script.Add(setLabelLocationSize(messageLabel, "SetMessageLocationSize"))

        ' These calls also change the labels: a label without override gets the room font values
        ' and a transparent back colour stored into it.
        script.Add(setLabelFont(headerLabel, "SetHeaderFont"))
        script.Add(setLabelFont(timerLabel, "SetTimerFont"))
        script.Add(setLabelFont(subtimerLabel, "SetSubtimerFont"))
        script.Add(setLabelFont(messageLabel, "SetMessageFont"))
        script.Add(setLabelFont(buttonLabel, "SetButtonFont"))

        script.Add($":autogen:SetHeaderCaption(""{WaitingLabel}"")")

        If checkWaitingMusicFile <> "" Then
            Dim channelString As String = ""
            If WaitingMusicChannel <> 0 Then
                channelString = $"; {WaitingMusicChannel}"
            End If

            ' Load and start waiting music file
            script.Add($":autogen:PlayAudioFile(""{checkWaitingMusicFile}""; {WaitingMusicVolume}; True{channelString})")
        End If

        Return script
    End Function

    ''' <summary>
    ''' Returns one font command for a label. When the label does not override defaults, the room
    ''' font's family, bold, italic, shadow and fore colour are copied into the label object, and
    ''' its back colour is set to transparent. That change stays on the label after the call. Font
    ''' size always comes from the label.
    ''' </summary>
    Private Function setLabelFont(l As localRoomLayoutLabelObject, targetName As String) As String
        ' Function to build label font
        ' If the custom font is disabled use the default font instead
        If Not l.OverrideDefaultSettings Then
            l.FontFamily = roomFont.FontFamily
            l.IsBold = roomFont.IsBold
            l.IsItalic = roomFont.IsItalic
            l.dropShadow = roomFont.dropShadow
            l.ForeColor = roomFont.ForeColor

            l.BackColor = Color.Transparent.Name ' set to transparent - otherwise the font background color becomes pretty weird
        End If

        ' Booleans are written as True or False. For example, Arial at size 48, not bold or
        ' italic, no shadow, White on Transparent gives :autogen:SetTimerFont("Arial"; 48; False;
        ' False; False; "White"; "Transparent").
        Dim script As String = $":autogen:{targetName}(""{l.FontFamily}""; {l.FontSize}; {l.IsBold}; {l.IsItalic}; {l.dropShadow}; ""{l.ForeColor}""; ""{l.BackColor}"")"
        Return script
    End Function

    ''' <summary>
    ''' Values are written as percentages. LocationXp 0, LocationYp 10, SizeWidthp 100, SizeHeightp
    ''' 20 with alignment TopCenter give :autogen:SetTimerLocationSize(0%; 10%; 100%; 20%;
    ''' TopCenter).
    ''' </summary>
    Private Function setLabelLocationSize(l As localRoomLayoutLabelObject, targetName As String) As String
        ' Function to build label location and size
        Dim script As String = $":autogen:{targetName}({l.LocationXp}%; {l.LocationYp}%; {l.SizeWidthp}%; {l.SizeHeightp}%; {l.Alignment})"
        Return script
    End Function

    ''' <summary>
    ''' Builds General.Intro.ers. It imports the intro media, clears objects and plays the media
    ''' once. An empty path gives a script that only clears objects.
    ''' </summary>
    Private Function buildScriptIntro() As List(Of String)
        ' Check the media resources and import to room core if needed
        Dim checkIntroVideoFile As String = FileUtils.ImportResource(IntroVideoFile, importRule.SilentOverwrite, "", "", False)
        IntroVideoFile = checkIntroVideoFile

        Dim script As New List(Of String)
        script.Add($":autogen:ClearAllObjects")

        ' If this is just an image + label game, video file will be blank

        If checkIntroVideoFile <> "" Then
            ' Audio intros play at volume 100 without looping. With StartTimerAfterIntroVideo set,
            ' both media types use their AndStartTimer commands.
            If IntroMediaType = introMediaType.Audio Then
                If StartTimerAfterIntroVideo Then
                    script.Add($":autogen:PlayAudioFileAndStartTimer(""{checkIntroVideoFile}"" ; 100 ; False)")
                Else
                    script.Add($":autogen:PlayAudioFile(""{checkIntroVideoFile}"" ; 100 ; False)")
                End If
            Else
                If StartTimerAfterIntroVideo Then
                    script.Add($":autogen:PlayVideoFileAndStartTimer(""{checkIntroVideoFile}"")")
                Else
                    script.Add($":autogen:PlayVideoFile(""{checkIntroVideoFile}"")")
                End If
            End If
        End If

        Return script
    End Function

    ''' <summary>
    ''' Builds General.Start.ers. It imports the background, looped music and in-game video, then
    ''' writes the play caption and media commands. It also runs the hint button Create script when
    ''' hints are on and registers each keypad trigger's code.
    ''' </summary>
    Private Function buildScriptStart() As List(Of String)
        ' Check the media resources and import to room core if needed
        Dim checkGameBackgroundImageFile As String = FileUtils.ImportResource(GameBackgroundImageFile, importRule.SilentOverwrite, "", "", False)
        GameBackgroundImageFile = checkGameBackgroundImageFile

        Dim checkGameLoopedMusicFile As String = FileUtils.ImportResource(GameLoopedMusicFile, importRule.SilentOverwrite, "", "", False)
        GameLoopedMusicFile = checkGameLoopedMusicFile

        Dim checkInGameVideoFile As String = FileUtils.ImportResource(InGameVideoFile, importRule.SilentOverwrite, "", "", False)
        InGameVideoFile = checkInGameVideoFile


        Dim script As New List(Of String)

        ' Set default background color when starting, find out if temp background image needs to be set
        If checkGameBackgroundImageFile <> "" Then script.Add($":autogen:SetScreenBackgroundImage(""{checkGameBackgroundImageFile}"")")
        script.Add($":autogen:SetHeaderCaption(""{GameHeaderLabel}"")")


        ' Game music always loops; the channel is appended only when it is nonzero.
        If checkGameLoopedMusicFile <> "" Then
            Dim channelString As String = ""
            If GameLoopedMusicChannel <> 0 Then
                channelString = $"; {GameLoopedMusicChannel}"
            End If

            script.Add($":autogen:PlayAudioFile(""{checkGameLoopedMusicFile}""; {GameLoopedMusicVolume}; True{channelString})")
        End If
        If checkInGameVideoFile <> "" Then script.Add($":autogen:PlayVideoFile(""{checkInGameVideoFile}"")")

        ' Handle autogenerated hint buttons
        If HintType <> HintTypes.None Then script.Add($":autogen:RunScript(""{DefaultHintButtonCreateGUID}"")")

        ' Set keycodes for keypad triggered hints


        For Each rh As roomHint In roomHints
            ' Entries flagged ClueCounterScript are skipped. Each other keypad trigger maps its
            ' code to its rhGUID, and its wrong-code script, when set, is emitted right after, so
            ' with several such triggers these lines appear in list order.
            If rh.ClueCounterScript = False Then
                If rh.TriggerType = RoomHintTriggerTypes.KeypadEntry Then
                    script.Add($":autogen:AddKeyCode(""{rh.KeypadTrigger}""; ""{rh.rhGUID}"")")
                    If rh.KeypadTriggerIncorrectScript <> "" Then script.Add($":autogen:SetKeyCodeNotFoundScript(""{rh.KeypadTriggerIncorrectScript}"")")
                End If
            End If
        Next

        Return script
    End Function

    ''' <summary>
    ''' Builds General.Win.ers. It repeats the reset teardown of timed scripts, buttons, keycodes,
    ''' the key-not-found script and objects, then adds the win video, message and follow-up script,
    ''' each skipped when empty.
    ''' </summary>
    Private Function buildScriptWin() As List(Of String)
        ' Check the media resources and import to room core if needed
        Dim checkWinVideoFile As String = FileUtils.ImportResource(WinVideoFile, importRule.SilentOverwrite, "", "", False)
        WinVideoFile = checkWinVideoFile

        Dim script As New List(Of String)

        script.Add($":autogen:StopAllTimedScripts")
        script.Add($":autogen:RemoveAllButtons")
        script.Add($":autogen:RemoveAllKeyCodes")
        script.Add($":autogen:ClearKeyCodeNotFoundScript")
        script.Add($":autogen:ClearAllObjects")


        If checkWinVideoFile <> "" Then script.Add($":autogen:PlayVideoFile(""{checkWinVideoFile}"")")
        If WinMessage <> "" Then script.Add($":autogen:SetMessage(""{WinMessage}"")")
        If WinAction <> "" Then script.Add($":autogen:RunScript(""{WinAction}"")")

        Return script
    End Function

    ''' <summary>
    ''' Same steps as buildScriptWin, using the lose video, message and action.
    ''' </summary>
    Private Function buildScriptLose() As List(Of String)
        ' Check the media resources and import to room core if needed
        Dim checkLoseVideoFile As String = FileUtils.ImportResource(LoseVideoFile, importRule.SilentOverwrite, "", "", False)
        LoseVideoFile = checkLoseVideoFile

        Dim script As New List(Of String)

        script.Add($":autogen:StopAllTimedScripts")
        script.Add($":autogen:RemoveAllButtons")
        script.Add($":autogen:RemoveAllKeyCodes")
        script.Add($":autogen:ClearKeyCodeNotFoundScript")
        script.Add($":autogen:ClearAllObjects")


        If checkLoseVideoFile <> "" Then script.Add($":autogen:PlayVideoFile(""{checkLoseVideoFile}"")")
        If LoseMessage <> "" Then script.Add($":autogen:SetMessage(""{LoseMessage}"")")
        If LoseAction <> "" Then script.Add($":autogen:RunScript(""{LoseAction}"")")

        Return script

    End Function

    ''' <summary>
    ''' Runs the lose script by its file name, so this file has no ending of its own and follows
    ''' whatever General.Lose.ers contains.
    ''' </summary>
    Private Function buildScriptInstaLose() As List(Of String)
        Dim script As New List(Of String)
        script.Add($":autogen:RunScript(""{"General.Lose.ers"}"")")
        Return script
    End Function

    ''' <summary>
    ''' Builds General.AfterTimerManipulation.ers: an optional Alert, then a video timer sync line
    ''' when an in-game video is set. The in-game video is imported again here and written back, as
    ''' in buildScriptStart.
    ''' </summary>
    Private Function buildScriptAfterManualTimerManipulation() As List(Of String)
        Dim script As New List(Of String)
        If AlertAfterGMTimerChange Then script.Add($":autogen:Alert")

        ' Also sync the video file with the timer if there is an inGameVideoFile specified
        Dim checkInGameVideoFile As String = FileUtils.ImportResource(InGameVideoFile, importRule.SilentOverwrite, "", "", False)
        InGameVideoFile = checkInGameVideoFile
        If checkInGameVideoFile <> "" Then script.Add($":autogen:SetVideoFileTimer(!)")

        Return script
    End Function

    ''' <summary>
    ''' This builder and the two below return empty lists, and rebuildScripts still passes them to
    ''' RegenerateFile.
    ''' </summary>
    Private Function buildScriptAfterTimerChange() As List(Of String)
        Dim script As New List(Of String)
        Return script
    End Function

    Private Function buildScriptAfterLoadSnapshot() As List(Of String)
        Dim script As New List(Of String)
        Return script
    End Function

    Private Function buildScriptafterManualMessage() As List(Of String)
        Dim script As New List(Of String)
        Return script
    End Function


End Class
