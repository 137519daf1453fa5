''' <summary>
''' Builds the full catalogue of script commands as ScriptFunction records, for any code that lists,
''' describes or offers those commands. The single shared function keeps no state between calls. It
''' creates a list, adds one record per Add call and returns that list, so it can be called any
''' number of times and in any order. Example calls and signatures that need the script's argument
''' separator or a default number are built with String.Format before the record is made; the others
''' are plain literals. Each record carries a display group and a flag that decides whether it is
''' offered, and apart from HaToggleSwitch every record with the flag False sits at the end.
''' </summary>
Public Class ScriptFunctions

    ''' <summary>
    ''' Builds the whole catalogue on every call and returns a new list each time, so a caller can
    ''' change its copy without touching another caller's. Constructor arguments, in order:
    ''' offered-to-users flag, group, message type, example call, signature, help text.
    ''' </summary>
    Public Shared Function GetScriptFunctions() As List(Of ScriptFunction)
        'collect all script functions

        Dim l As New List(Of ScriptFunction)
        ' List order is the order of the Add calls. Entries are written grouped by
        ' ersMessageTypeGroups, but nothing here sorts them.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtAlert,
                                    "Alert",
                                    "Alert",
                                    String.Format("Plays the configured alert sound file. Also lights all text up red for a second.", "alert.mp3")))

        ' Every text that goes through String.Format must contain no literal brace other than its
        ' placeholders. A stray { or } throws FormatException here, while the list is being built,
        ' so no entry after it is ever added.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtAlertServerOnly,
                                    "AlertServerOnly("""")", "AlertServerOnly(string Message)",
                                    String.Format("Shows a message in red color on the server screen only, to inform the game master that something has happend or indicate that a manual action is required. Click on the label to hide it again." & vbCrLf & vbCrLf & "Also plays the configured alert sound, on the server even though it may be muted. If no special server sound is configured, the normal alert sound is played.")))

        ' In formatted examples and signatures, {0} is always given ";", the argument separator of
        ' the script language. The separator is repeated as a literal in every entry, so changing
        ' it means editing each one. Example: this signature becomes "SetMessage(string Message;
        ' optional string ColorName)".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtSetMessage,
                                    String.Format("SetMessage("""")", ";"), String.Format("SetMessage(string Message{0} optional string ColorName)", ";"),
                                    "Sends a text message. Use the color parameter to indicate a color. Use the # character for a line-break." & vbCrLf & vbCrLf & "Search the internet for .NET colornames table."))

        ' A command with no arguments uses its bare name, without parentheses, as both example and
        ' signature. Nothing needs substituting, so the strings are plain literals and are not
        ' passed through String.Format.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtClearMessage,
                                    "ClearMessage",
                                    "ClearMessage",
                                    "Clears current shown message (if any)."))

        ' The optional Seconds argument appears as 0 in the example. A second record,
        ' ClearAllObjectsAfterSeconds, carries the same help text further down with the offered
        ' flag False.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtClearAllObjects,
                                    "ClearAllObjects(0)",
                                    "ClearAllObjects(optional int Seconds)",
                                    "Stops all playing media objects after a number of seconds. Also clears message and any images."))

        ' Per their help texts, ClearMessages clears messages and images and ClearAllObjects also
        ' stops media. The record that is not offered, ClearNonMediaObjectsAfterSeconds, describes
        ' the same action.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtClearMessages,
                                    "ClearMessages(0)",
                                    "ClearMessages(optional int Seconds)",
                                    "Clears message and image objects. Optionally after a number of seconds."))

        ' This is the media-only counterpart of ClearMessages. Together the two help texts cover
        ' what ClearAllObjects describes: message and images plus playing audio and video.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtStopMediaObjects,
                                    "StopMediaObjects(0)",
                                    "StopMediaObjects(optional int Seconds)",
                                    "Stops playing (looped) audio and video. Optionally after a number of seconds."))

        ' The first TimerActions record. Its Minutes argument has no optional marker, and the
        ' example sets 60 minutes, which is one hour.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtInitialRemainingTimeMinutes,
                                    "InitialRemainingTimeMinutes(60)",
                                    "InitialRemainingTimeMinutes(int Minutes)",
                                    "Sets initial remaining time for the room to a number of minutes"))

        ' Zero-argument timer commands repeat the bare name as both example and signature, like
        ' the MessageActions records above.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtStartTimer,
                                    "StartTimer",
                                    "StartTimer",
                                    "Starts the timer."))

        ' This is the pause half of the StartTimer/PauseTimer pair. ToggleTimer below switches
        ' between the two states with a single call.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtPauseTimer,
                                    "PauseTimer",
                                    "PauseTimer",
                                    "Pauses the timer."))

        ' Per its help text, this single command switches between the started and paused states,
        ' so a script needs no way of knowing which state the timer is in.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtToggleTimer,
                                    "ToggleTimer",
                                    "ToggleTimer",
                                    "Toggles timer between started and paused."))

        ' Hours, minutes and seconds each have their own Increase and Decrease record, six records
        ' in all. Each takes one int in its own unit and shows 0 in the example.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtIncreaseRemainingTimeHours,
                                    "IncreaseRemainingTimeHours(0)",
                                    "IncreaseRemainingTimeHours(int Hours)",
                                    "Increases game timer with a number of hours."))

        ' This is the decrease half of the hours pair. Its example and signature differ from the
        ' record above only in the verb.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtDecreaseRemainingTimeHours,
                                    "DecreaseRemainingTimeHours(0)",
                                    "DecreaseRemainingTimeHours(int Hours)",
                                    "Decreases game timer with a number of hours."))

        ' The minutes pair follows the same layout as the hours pair. Only the unit word in the
        ' name, the parameter and the help text changes.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtIncreaseRemainingTimeMinutes,
                                    "IncreaseRemainingTimeMinutes(0)",
                                    "IncreaseRemainingTimeMinutes(int Minutes)",
                                    "Increases game timer with a number of minutes."))

        ' The decrease half of the minutes pair uses the same int Minutes parameter and 0 example
        ' as its increase counterpart.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtDecreaseRemainingTimeMinutes,
                                    "DecreaseRemainingTimeMinutes(0)",
                                    "DecreaseRemainingTimeMinutes(int Minutes)",
                                    "Decreases game timer with a number of minutes."))

        ' The seconds pair completes the six adjustment records. Its parameter name matches the
        ' unit used by the video and delay commands elsewhere in the catalogue.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtIncreaseRemainingTimeSeconds,
                                    "IncreaseRemainingTimeSeconds(0)",
                                    "IncreaseRemainingTimeSeconds(int Seconds)",
                                    "Increases game timer with a number of seconds."))

        ' This is the last of the six Increase/Decrease timer records, with example value 0 like
        ' the other five.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtDecreaseRemainingTimeSeconds,
                                    "DecreaseRemainingTimeSeconds(0)",
                                    "DecreaseRemainingTimeSeconds(int Seconds)",
                                    "Decreases game timer with a number of seconds."))

        ' Unlike the Increase/Decrease records, JumpToTimer takes a target value rather than an
        ' offset, and only in minutes. The example jumps to 0.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtJumpToTimer,
                                    "JumpToTimer(0)",
                                    "JumpToTimer(int Minutes)",
                                    "Jump the timer to a specific number of minutes."))

        ' LoopTimer takes no arguments. Its help text ties it to the timer finishing: elapsed time
        ' returns to 0 instead of the game being lost.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TimerActions, ersMessageTypes.umtLoopTimer,
                                    "LoopTimer",
                                    "LoopTimer",
                                    "Reset the time elapsed to 0 after timer finishes, without losing the game. This allows for an infinite cyclic strategy."))

        ' Worked example: "SetImage("imagefile.jpg"; False)". The bool chooses full-screen
        ' display.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ImageActions, ersMessageTypes.umtSetImage,
                                    String.Format("SetImage(""imagefile.jpg""{0} False)", ";"), String.Format("SetImage(string FileName{0} bool FullScreen)", ";"),
                                    "Loads and shows image. Use True or False to indicate whether the image should be shown full screen." & vbCrLf & vbCrLf & "Supported filetypes (.jpg, .png, .bmp)"))

        ' The example asks for 100 flickers, and the count is a required int. Per the help text,
        ' the command acts on the image already loaded, such as one set by SetImage.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ImageActions, ersMessageTypes.umtFlickerImage,
                                    "FlickerImage(100)",
                                    "FlickerImage(int NumberOfFlickers)",
                                    "Flickers the loaded image a number of times for a scary effect."))

        ' Per the help text, this hides whatever SetImage showed. It is the image-only counterpart
        ' of the wider clear commands in MessageActions.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ImageActions, ersMessageTypes.umtClearImage,
                                    "ClearImage",
                                    "ClearImage",
                                    "Hides current shown image (if any)."))

        ' The C-offset and % conventions in this help text are repeated word for word in the
        ' video, header, timer, subtimer, message, alert-server-only, button and time-remaining
        ' entries. A change to that syntax has to be made in every copy.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ImageActions, ersMessageTypes.umtSetImageLocationSize,
                                    String.Format("SetImageLocationSize(10{0} 10{0} 10{0} 10)", ";"), String.Format("SetImageLocationSize(int Left{0} int Top{0} int Width{0} int Height)", ";"),
                                    "Sets screen location and size for the IMAGE box." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make an image a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' The example shows only the required arguments, "PlayAudioFile("audiofile.mp3"; 100;
        ' False)". The optional Channel is left out, as it is for StopAllAudio below.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtPlayAudioFile,
                                    String.Format("PlayAudioFile(""audiofile.mp3""{0} 100{0} False)", ";"), String.Format("PlayAudioFile(string FileName{0} int Volume{0} bool Loop{0} optional int Channel)", ";"),
                                    "Plays audio file at a specified volume percentage. Use True or False to indicate whether the audio should be played in a loop. Multiple files can be played simultaneously. Optionally use different channels to organise audio." & vbCrLf & vbCrLf & "Supported filetypes (.mp3, .wav)"))

        ' This takes the same first three arguments as PlayAudioFile, and the example is identical
        ' apart from the name. Its signature does not list the optional Channel.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtPlayAudioFileAndStartTimer,
                                    String.Format("PlayAudioFileAndStartTimer(""audiofile.mp3""{0} 100{0} False)", ";"), String.Format("PlayAudioFileAndStartTimer(string FileName{0} int Volume{0} bool Loop)", ";"),
                                    "Plays audio file at a specified volume percentage and starts the timer upon finishing." & vbCrLf & vbCrLf & "Supported filetypes (.mp3, .wav)"))

        ' String.Format ignores arguments that have no placeholder, so the example stays
        ' "ChangeAudioVolume(100)". Only the signature takes the separator and becomes
        ' "ChangeAudioVolume(int Volume; optional int Channel)".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtChangeAudioVolume,
                                    String.Format("ChangeAudioVolume(100)", ";"), String.Format("ChangeAudioVolume(int Volume{0} optional int Channel)", ";"),
                                    "Plays a running audio file at a specified volume percentage. Optionally use different channels to organise audio."))

        ' The signature lists an optional channel, but the example is the bare name with no
        ' parentheses. Per the help text, leaving the channel out stops audio on all channels.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtStopAllAudio,
                                    "StopAllAudio",
                                    "StopAllAudio(optional int Channel)",
                                    "Stops all playing audio objects on all channels. Optionally choose a specific channel to stop audio on."))

        ' {1} puts the default file name inside the quotes, giving the example
        ' "SetAlertFile("alert.mp3"; 100)". The optional volume is shown even though the signature
        ' marks it optional.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtSetAlertFile,
                                    String.Format("SetAlertFile(""{1}""{0} 100)", ";", "alert.mp3"), String.Format("SetAlertFile(string FileName{0} optional int volume)", ";"),
                                    "Set audio file for playing alerts."))

        ' This follows the SetAlertFile pattern: {1} supplies the default name, giving
        ' "SetServerAlertFile("serverAlert.mp3"; 100)". Per the help text, the alert sound chosen
        ' here overrides the other one on the server.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtSetServerAlertFile,
                                String.Format("SetServerAlertFile(""{1}""{0} 100)", ";", "serverAlert.mp3"), String.Format("SetServerAlertFile(string FileName{0} optional int volume)", ";"),
                                "Override alert audio file on the server."))


        ' Boolean arguments are written as True or False in examples. Here the example switches
        ' forced listening on.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.AudioActions, ersMessageTypes.umtForceServerIntercomListen,
                               "ForceServerIntercomListen(True)", "ForceServerIntercomListen(bool Enabled)",
                               "Forces the server to listen to intercom microphone audio sent by the client."))


        ' The example reads "PlayVideoFile("videofile.avi"; False)". Per the help text only one
        ' video plays at a time, unlike audio, where several files may play together.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtPlayVideoFile,
                                    String.Format("PlayVideoFile(""videofile.avi""{0} False)", ";"), String.Format("PlayVideoFile(string FileName{0} bool Loop)", ";"),
                                    "Plays video file. Use True or False to indicate whether the video should be played in a loop. Only one file can be played simultaneously." & vbCrLf & vbCrLf & "Supported filetypes (.avi, .mp4, .mov)"))

        ' The signature matches PlayVideoFile exactly. This mirrors how PlayAudioFileAndStartTimer
        ' pairs with PlayAudioFile, starting the timer when playback finishes.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtPlayVideoFileAndStartTimer,
                                    String.Format("PlayVideoFileAndStartTimer(""videofile.avi""{0} False)", ";"), String.Format("PlayVideoFileAndStartTimer(string FileName{0} bool Loop)", ";"),
                                    "Plays video file and starts timer upon finishing. Use True or False to indicate whether the video should be played in a loop. Only one file can be played simultaneously." & vbCrLf & vbCrLf & "Supported filetypes (.avi, .mp4, .mov)"))

        ' The example goes through String.Format but has no placeholder, so it stays
        ' "SetVideoFileTimer(0)". The signature is a plain literal.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtSetVideoFileTimer,
                                    String.Format("SetVideoFileTimer(0)", ";"), "SetVideoFileTimer(int Seconds)",
                                    "Set the video timer to a specific time in seconds."))

        ' Per its help text, OffsetVideoFileTimer accepts negative values and shifts the position
        ' relative to where it is now. SetVideoFileTimer above sets an absolute time.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtOffsetVideoFileTimer,
                                    "OffsetVideoFileTimer(0)", "OffsetVideoFileTimer(int OffsetInSeconds)",
                                    "Offset the video timer with a specific time in seconds. You can use both positive and negative values."))

        ' This is the pause half of a Pause/Resume pair. Both commands take no arguments and do
        ' nothing when no video is playing, per their help texts.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtPauseVideoFile,
                                    "PauseVideoFile",
                                    "PauseVideoFile",
                                    "Pause a playing video file (if any)."))

        ' Resume applies only to a paused video. A video ended by StopVideoFile is hidden rather
        ' than paused, per that record's help text.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtResumeVideoFile,
                                    "ResumeVideoFile",
                                    "ResumeVideoFile",
                                    "Resume a paused video file (if any)."))

        ' This stops the video at once. TimedStopVideoFile below does the same after a delay given
        ' in seconds.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtStopVideoFile,
                                    "StopVideoFile",
                                    "StopVideoFile",
                                    "Stops and hides current playing video file (if any)."))

        ' The example delays the stop by 10 seconds. StopVideoFileAfterSeconds, further down,
        ' repeats this help text with the offered flag False.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtTimedStopVideoFile,
                                    "TimedStopVideoFile(10)",
                                    "TimedStopVideoFile(int Seconds)",
                                    "Stops and hides current playing video file (if any) after a number of seconds."))

        ' The video box takes four ints and no TextAlignment argument, like the image box. The
        ' label records in TextLayout add a fifth, TextAlignment argument.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtSetVideoLocationSize,
                                    String.Format("SetVideoLocationSize(10{0} 10{0} 10{0} 10)", ";"), String.Format("SetVideoLocationSize(int Left{0} int Top{0} int Width{0} int Height)", ";"),
                                    "Sets screen location and size for the VIDEO player." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a video a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' The default "Black" here and "white" in SetFontColor appear only as help text and
        ' example values.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.BackgroundLayout, ersMessageTypes.umtSetScreenBackColor,
                                    "SetScreenBackColor(""Black"")",
                                    "SetScreenBackColor(string ColorName)",
                                    "Sets the screen backcolor by color name." & vbCrLf & vbCrLf & "The default value is ""black""." & vbCrLf & vbCrLf & "Search the internet for .NET colornames table."))

        ' Per the help text, this sets the lower background layer, which is separate from the
        ' SetImage box, and ClearScreenBackgroundImage removes it. The example passes a quoted
        ' file name.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.BackgroundLayout, ersMessageTypes.umtSetScreenBackgroundImage,
                                    "SetScreenBackgroundImage(""image.jpg"")",
                                    "SetScreenBackgroundImage(string FileName)",
                                    "Loads and shows the lower backgroundimage." & vbCrLf & vbCrLf & "Make sure the background image matches the client screen resolution to avoid black bars on top or on the sides." & vbCrLf & vbCrLf & "Supported filetypes (.jpg, .png, .bmp)"))

        ' This clears only the lower background image. The back colour set by SetScreenBackColor
        ' is a separate setting.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.BackgroundLayout, ersMessageTypes.umtClearScreenBackgroundImage,
                                    "ClearScreenBackgroundImage",
                                    "ClearScreenBackgroundImage",
                                    "Clears the lower background image of the screen."))

        ' The signature gives only the type "bool", with no parameter name, a form several
        ' TextLayout records also use. The example False turns the screen off.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.BackgroundLayout, ersMessageTypes.umtSetClientScreenPower,
                                    "SetClientScreenPower(False)",
                                    "SetClientScreenPower(bool)",
                                    "Turns client screen(s) on/off. Does not work when running client and server on the same computer."))

        ' Per the help text, the family applies to the header, timer and message labels and to
        ' buttons all at once. Each per-label Set...Font record sets it for one label only.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetFontFamily,
                                    "SetFontFamily(""Times New Roman"")",
                                    "SetFontFamily(string FontFamily)",
                                    "Changes the font of the HEADER, TIMER and MESSAGE labels and BUTTONS. Make sure that the chosen font is installed on the server and on all client computers." & vbCrLf & vbCrLf & "The default value is ""Times New Roman""."))

        ' This is the first of three bool-only font switches that apply to every label and button.
        ' In the per-label Set...Font records the same switches appear as the third to fifth
        ' arguments, in the order Bold, Italic, DropShadow.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetFontBold,
                                    "SetFontBold(True)",
                                    "SetFontBold(bool)",
                                    "Sets the font.Bold property of all labels and buttons."))

        ' The italic switch has the same single-bool form as SetFontBold. Its example True turns
        ' italic on.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetFontItalic,
                                    "SetFontItalic(True)",
                                    "SetFontItalic(bool)",
                                    "Sets the font.Italic property of all labels and buttons."))

        ' The help text calls this Shadow, while the per-label signatures call the matching
        ' argument DropShadow.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetFontShadow,
                                    "SetFontShadow(True)",
                                    "SetFontShadow(bool)",
                                    "Sets the font.Shadow property of all labels and buttons."))

        ' The signature takes two colour names in the order fore, back. The per-label Set...Font
        ' records end with the same pair in the same order.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetFontColor,
                                    String.Format("SetFontColor(""white""{0} ""transparent"")", ";"), String.Format("SetFontColor(string ForeColorName{0} string BackColorName)", ";"),
                                    "Sets the font ForeColor and BackColor for all labels and buttons by color name." & vbCrLf & vbCrLf & "The default value is ""white""." & vbCrLf & vbCrLf & "Search the internet for .NET colornames table."))

        ' The example caption matches the one used by SetTimeRemainingCaption, the record that is
        ' not offered, at the end of the list.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetHeaderCaption,
                                    "SetHeaderCaption(""Time remaining..."")",
                                    "SetHeaderCaption(string Caption)",
                                    "Sets the value for the HEADER label. Useful for language translations."))

        ' The default size is passed separately to the example and to the help text, giving
        ' "SetHeaderFontSize(24)" and "The default value is 24.". SetButtonFont and the
        ' TimeRemaining entries keep their own 24.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetHeaderFontSize,
                                    String.Format("SetHeaderFontSize({0})", constants.defaultFontSizeHeader), "SetHeaderFontSize(int Size)",
                                    String.Format("Sets font size of the TIME REMAINING label." & vbCrLf & vbCrLf & "The default value is {0}.", constants.defaultFontSizeHeader)))

        ' Worked example: "SetHeaderFont("Times New Roman"; 24; False; False; False; "white";
        ' "transparent")". The seven arguments must stay in the same order as the signature on the
        ' same line.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetHeaderFont,
                                    String.Format("SetHeaderFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", constants.defaultFontSizeHeader), String.Format("SetHeaderFont(string FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} string ForeColorName{0} string BackColorName)", ";"),
                                    String.Format("Sets font family, size, bold, italic, shadow and colors of the HEADER label." & vbCrLf & vbCrLf & "The default size value is {0}.", constants.defaultFontSizeHeader)))

        ' The alignment in the example is written bare, as Center, while the signature types it as
        ' string. The help text lists the plain and the nine compound alignment names.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetHeaderLocationSize,
                                    String.Format("SetHeaderLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetHeaderLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} string TextAlignment)", ";"),
                                    "Sets screen Location, Size and TextAlignment for the HEADER label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter and BottomRight for more specificplacement in the label." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' The example hides the timer. Per the help text, this is used when a video shows its own
        ' timer.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtTimerVisible,
                                    "TimerVisible(False)",
                                    "TimerVisible(bool)",
                                    "Shows or hides the TIMER label. You may want to use this when using a videofile that has the timer incorporated."))

        ' Per the help text, HHMMSS is the default and HHMM and MMSS are the other formats. The
        ' example passes the default in quotes.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtTimerFormat,
                                    "TimerFormat(""HHMMSS"")",
                                    "TimerFormat(string)",
                                    "Changes the format of the timer. Possible formats are: HHMMSS (default), HHMM and MMSS."))

        ' The timer defaults to 48, in both the example and the help text. The subtimer entries
        ' also use 48 and the message entries use 32.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimerFontSize,
                                    String.Format("SetTimerFontSize({0})", constants.defaultFontSizeTimer), "SetTimerFontSize(int Size)",
                                    String.Format("Sets font size of the TIMER label." & vbCrLf & vbCrLf & "The default value is {0}.", constants.defaultFontSizeTimer)))

        ' Here {1} takes constants.defaultFontSizeTimer, so the example size follows that
        ' constant. The help text reads the same constant, which keeps the two in step.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimerFont,
                                    String.Format("SetTimerFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", constants.defaultFontSizeTimer), String.Format("SetTimerFont(string FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} string ForeColorName{0} string BackColorName)", ";"),
                                    String.Format("Sets font family, size, bold, italic, shadow and colors of the TIMER label." & vbCrLf & vbCrLf & "The default size value is {0}.", constants.defaultFontSizeTimer)))

        ' This has the same five-argument layout as SetHeaderLocationSize, with the same example
        ' values 10, 10, 10, 10 and Center.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimerLocationSize,
                                    String.Format("SetTimerLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetTimerLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} string TextAlignment)", ";"),
                                    "Sets screen Location, Size and TextAlignment for the TIMER label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter and BottomRight for more specificplacement in the label." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' Unlike the header, timer and message records, the subtimer size is a literal passed to
        ' both String.Format calls. A new default must be typed in both places here and in
        ' SetSubtimerFont.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetSubtimerFontSize,
                                    String.Format("SetSubtimerFontSize({0})", 48), "SetSubtimerFontSize(int Size)",
                                    String.Format("Sets font size of the SUBTIMER label." & vbCrLf & vbCrLf & "The default value is {0}.", 48)))

        ' The literal 48 fills {1} in the example and {0} in the help text. This record and
        ' SetSubtimerFontSize hold four copies of that number.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetSubtimerFont,
                                    String.Format("SetSubtimerFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", 48), String.Format("SetSubtimerFont(string FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} string ForeColorName{0} string BackColorName)", ";"),
                                    String.Format("Sets font family, size, bold, italic, shadow and colors of the SUBTIMER label." & vbCrLf & vbCrLf & "The default size value is {0}.", 48)))

        ' This is the subtimer's location record. Only the label name in the help text and command
        ' name differs from the timer's.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetSubtimerLocationSize,
                                    String.Format("SetSubtimerLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetSubtimerLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} string TextAlignment)", ";"),
                                    "Sets screen Location, Size and TextAlignment for the SUBTIMER label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter and BottomRight for more specificplacement in the label." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' Both the example and the help text take constants.defaultFontSizeMessage, so changing
        ' that constant updates both strings here and in SetMessageFont.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetMessageFontSize,
                                    String.Format("SetMessageFontSize({0})", constants.defaultFontSizeMessage), "SetMessageFontSize(int Size)",
                                    String.Format("Sets font size of the MESSAGE label." & vbCrLf & vbCrLf & "The default value is {0}.", constants.defaultFontSizeMessage)))

        ' This is the seven-argument font record for the message label, with {1} bound to
        ' constants.defaultFontSizeMessage.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetMessageFont,
                                    String.Format("SetMessageFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", constants.defaultFontSizeMessage), String.Format("SetMessageFont(string FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} string ForeColorName{0} string BackColorName)", ";"),
                                    String.Format("Sets font family, size, bold, italic, shadow and colors of the MESSAGE label." & vbCrLf & vbCrLf & "The default size value is {0}.", constants.defaultFontSizeMessage)))

        ' The MESSAGE label is the one SetMessage writes to and ClearMessage clears. This record
        ' positions it.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetMessageLocationSize,
                                    String.Format("SetMessageLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetMessageLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} string TextAlignment)", ";"),
                                    "Sets screen Location, Size and TextAlignment for the MESSAGE label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter and BottomRight for more specificplacement in the label." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' This record positions the label that AlertServerOnly writes to. Per AlertServerOnly's
        ' help text, that label appears only on the server screen.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetAlertServerOnlyLocationSize,
                                    String.Format("SetAlertServerOnlyLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetAlertServerOnlyLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} string TextAlignment)", ";"),
                                    "Sets screen Location, Size and TextAlignment for the ALERT SERVER ONLY label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter and BottomRight for more specificplacement in the label." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' Worked example: "AddButton("NewButton"; "Caption"; ""; 10; 10; 250; 100; "scriptGUID")".
        ' The empty third argument shows that ImageFileName may be left blank.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtAddButton,
                                    String.Format("AddButton(""NewButton""{0} ""Caption""{0} """"{0} 10{0} 10{0} 250{0} 100{0} ""scriptGUID"")", ";"), String.Format("AddButton(string ButtonName{0} string Caption{0} string ImageFileName{0} int Left{0} int Top{0} int Width{0} int Height{0} string ScriptGUID)", ";"),
                                    "Adds a button to the client screen that kicks off a script when pressed." & vbCrLf & vbCrLf & "An example of useful interaction is for example a CLUE button." & vbCrLf & vbCrLf & "Use the C (=Center) character to offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a button a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' The name passed here is the first argument of AddButton. The example leaves it empty, to
        ' be filled in.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtRemoveButton,
                                    "RemoveButton("""")",
                                    "RemoveButton(string ButtonName)",
                                    "Removes specific button from the client screen."))

        ' This removes every button at once, so no button names need to be known.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtRemoveAllButtons,
                                    "RemoveAllButtons",
                                    "RemoveAllButtons",
                                    "Removes all buttons from the client screen."))

        ' Per the help text, the font applies only to buttons placed afterwards, so a script calls
        ' this before AddButton. The size is a literal 24 filled into both {1} and {0}.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtSetButtonFont,
                                    String.Format("SetButtonFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", 24), String.Format("SetButtonFont(string FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} string ForeColorName{0} string BackColorName)", ";"),
                                    String.Format("Sets font family, size, bold, italic, shadow and colors for any BUTTONS plased subsequently." & vbCrLf & vbCrLf & "The default size value is {0}.", 24)))

        ' The key code given here is the one RemoveKeyCode takes. SetKeyCodeNotFoundScript handles
        ' codes that match no entry.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtAddKeyCode,
                            String.Format("AddKeyCode(""KeyCode""{0} ""scriptGUID"")", ";"), String.Format("AddKeyCode(string KeyCode{0} string ScriptGUID)", ";"),
                            "Players can use a numpad or a barcodescanner attached to the client to enter codes or scan codes clues, triggering a server-side script." & vbCrLf & vbCrLf & "A barcode scanner automatically enters the code and sends the ENTER key, just like you would using a manual keyboard. Some barcode scanners are configured to also send a checkdigit at the end, so be sure to test for this." & vbCrLf & vbCrLf & "Please note that QR code scanning using webcam is not supported."))

        ' The code passed here is the first argument given to AddKeyCode. The example uses an
        ' empty string.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtRemoveKeyCode,
          "RemoveKeyCode("""")",
          "RemoveKeyCode(string KeyCode)",
          "Removes a specific keycode."))

        ' This clears every code registered with AddKeyCode. Per its own help text, the not-found
        ' script from SetKeyCodeNotFoundScript has a separate clear command.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtRemoveAllKeyCodes,
          "RemoveAllKeyCodes",
          "RemoveAllKeyCodes",
          "Removes all keycodes."))

        ' String.Format is given only a format string with no placeholders, so the text comes back
        ' unchanged as "SetKeyCodeNotFoundScript("scriptGUID")".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtSetKeyCodeNotFoundScript,
            String.Format("SetKeyCodeNotFoundScript(""scriptGUID"")"),
            "SetKeyCodeNotFoundScript(string ScriptGUID)",
            "Set a script to be fired when a wrong keycode is entered."))

        ' This undoes SetKeyCodeNotFoundScript. It takes no arguments because only one such script
        ' is held, per the two help texts.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.ClientInput, ersMessageTypes.umtClearKeyCodeNotFoundScript,
            "ClearKeyCodeNotFoundScript",
            "ClearKeyCodeNotFoundScript",
            "Clears the script to be fired when a wrong keycode is entered."))

        ' Per the help text, RunScript waits for the other script to finish, while RunTimedScript
        ' below lets the calling script continue.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtRunScript,
            String.Format("RunScript(""scriptGUID"")"),
            "RunScript(string ScriptGUID)",
            "Runs another script. This other script is finished before the running script continues."))

        ' The TimerName given here is the handle StopTimedScript takes. Per the help text, several
        ' timed scripts can run at once, each under its own name.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtRunTimedScript,
                                    String.Format("RunTimedScript(""TimerName""{0} ""scriptGUID""{0} 0)", ";"), String.Format("RunTimedScript(string TimerName{0} string scriptGUID{0} int Seconds)", ";"),
                                    "Runs another script after a number of seconds. The running script continues in the mean time. You can run multiple timed scripts simultaneously."))

        ' The TimerName given here must match the name used in RunTimedScript. This stops that one
        ' timed script and leaves any others running.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtStopTimedScript,
                                    "StopTimedScript(""TimerName"")",
                                    "StopTimedScript(string TimerName)",
                                    "Stops a running RunTimedScript action."))

        ' This stops every script started by RunTimedScript, whatever its name. The hidden
        ' StopAllRunScriptsAfterSeconds carries a similar description.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtStopAllTimedScripts,
                                    "StopAllTimedScripts",
                                    "StopAllTimedScripts",
                                    "Stops all running RunTimedScript actions."))

        ' WinRoom and LoseRoom end the game with opposite outcomes. Neither takes arguments.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtWinRoom,
                                    "WinRoom",
                                    "WinRoom",
                                    "Finish the game – Win status"))

        ' This is the losing counterpart of WinRoom. Its help text names the outcome InstaLose.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Scripting, ersMessageTypes.umtLoseRoom,
                                    "LoseRoom",
                                    "LoseRoom",
                                    "Finish the game – InstaLose status"))

        ' The help text uses the same ";" argument, so the separator it describes matches the
        ' example "ShellOnServer("c:\notepad.exe"; /p)".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtShellOnServer,
                                    String.Format("ShellOnServer(""c:\notepad.exe""{0} /p)", ";"), String.Format("ShellOnServer(string FileName {0} optional string Arguments)", ";"),
                                     String.Format("Runs an external command on the SERVER computer." & vbCrLf & vbCrLf & "Optionally write commandline parameters after the {0} character.", ";")))

        ' This mirrors ShellOnServer but runs on the client. Its signature, example and help text
        ' take the separator the same way.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtShellOnClient,
                                    String.Format("ShellOnClient(""c:\notepad.exe""{0} /p)", ";"), String.Format("ShellOnClient(string FileName {0} optional string Arguments)", ";"),
                                     String.Format("Runs an external command on the CLIENT computer." & vbCrLf & vbCrLf & "Optionally write commandline parameters after the {0} character.", ";")))

        ' The separator is typed literally rather than through String.Format, giving
        ' "BroadcastExternalControllerCommand(0; "")". A different separator would have to be
        ' edited in this string by hand.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtBroadcastExternalControllerCommand,
                                    "BroadcastExternalControllerCommand(0; """")",
                                    "BroadcastExternalControllerCommand(int ID ; string)",
                                    "Broadcast a simple command over the CONFIGURED PORT for all or a specific EXTERNAL DEVICE (low traffic, recommended when using external controllers). This can be used to notify external controller devices listening on the assigned External Controller TCP or serial port."))

        ' Per the help text, this broadcasts on the default room port, while
        ' BroadcastExternalControllerCommand uses the port for external controllers. The only
        ' argument is an untyped-name string.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtBroadcastSimpleCommand,
                                 "BroadcastSimpleCommand("""")",
                                 "BroadcastSimpleCommand(string)",
                                 "Broadcast a simple command over the DEFAULT ROOM PORT (all room related-traffic). This can be used to notify other applications or devices listening on the same port."))

        ' Only braces matter to String.Format, so the % and & characters in the example URL need
        ' no escaping. The ";" argument has no placeholder anywhere in this record.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtAPICall,
                                 String.Format("APICall(""http://192.168.100.2:8080/someapi/runaction?param1=0&param2=test%20me"")", ";"),
                                 String.Format("APICall(string URL)", ";"),
                                 String.Format("Runs API call on the SERVER computer." & vbCrLf & vbCrLf & "Use ? for params, & as param splitter and %20 for spaces.", ";")))

        ' The example is a quoted file name, and String.Format leaves it unchanged because it has
        ' no placeholder. The help text lists .pdf as the supported type.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtPrintDocumentOnServer,
          String.Format("PrintDocumentOnServer(""document.pdf"")", ";"), String.Format("PrintDocumentOnServer(string FileName)", ";"),
          "Print a document on the server computer default printer. Please note that due to license constraints a document can be maximum of 20 paragraphs." & vbCrLf & vbCrLf & "Supported filetypes (.pdf)"))

        ' This is the client twin of PrintDocumentOnServer, identical apart from the command name
        ' and the computer named in the help text.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtPrintDocumentOnClient,
          String.Format("PrintDocumentOnClient(""document.pdf"")", ";"), String.Format("PrintDocumentOnClient(string FileName)", ";"),
          "Print a document on the client computer default printer. Please note that due to license constraints a document can be maximum of 20 paragraphs." & vbCrLf & vbCrLf & "Supported filetypes (.pdf)"))

        ' The example ends with a separator and no value, leaving the attachment argument empty,
        ' which the help text calls optional.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtSendSMTPEmailOnServer,
          String.Format("SendSMTPEmailOnServer(""info@email.com""{0} ""Subject text""{0} ""Body text""{0})", ";"),
          String.Format("SendSMTPEmailOnServer(string EmailAddress{0} string Subject{0} string Body{0} string AttachmentFileName)", ";"),
          "Send an email from the server computer." & vbCrLf & vbCrLf & "Please note that you must configure an SMTP server in the settings. Also note that an attachment is optional and that you can enter a fileame from the room resources."))

        ' Per the help text, this has no effect when client and server run on one computer. The
        ' same note appears for RestartClientComputer and SetClientScreenPower.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtShutDownClientComputer,
                                 "ShutDownClientComputer",
                                 "ShutDownClientComputer",
                                 "Turns client computer off. Does not work when running client and server on the same computer."))

        ' This is the restart counterpart of ShutDownClientComputer and, like it, takes no
        ' arguments.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Connectivity, ersMessageTypes.umtRestartClientComputer,
                                 "RestartClientComputer",
                                 "RestartClientComputer",
                                 "Restarts client computer. Does not work when running client and server on the same computer."))

        ' The device ID is quoted as a string ("123") and the state is a bool, giving
        ' "HaSetSwitch("123"; True)".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.HomeAutomation, ersMessageTypes.umtHaSetSwitch,
                                    String.Format("HaSetSwitch(""123""{0} True)", ";"),
                                    String.Format("HaSetSwitch(string DeviceID{0} bool State)", ";"),
                                    "Turn a Home Automation switch on or off." & vbCrLf & vbCrLf & "Please note that Z-Wave integration must be enabled in the room settings."))

        ' The offered flag is False, so this entry is kept out of what users are offered, even
        ' though it has a full example, signature and help text.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.HomeAutomation, ersMessageTypes.umtHaToggleSwitch,
          String.Format("HaToggleSwitch(""123"")", ";"),
          String.Format("HaToggleSwitch(string DeviceID)", ";"),
          "Toggle a Home Autmation switch on or off." & vbCrLf & vbCrLf & "Please note that Z-Wave integration must be enabled in the room settings."))

        ' Variable names are written bare, without quotes, unlike string arguments. The example
        ' reads "SetVariable(variableName;0)".
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtSetVariable,
                                    String.Format("SetVariable(variableName{0}0)", ";"), String.Format("SetVariable(variableName{0} var Value)", ";"),
                                    "Sets a variable In memory. A Variant can be either a String Or an Integer value."))

        ' No space follows the separator, so the example reads "IncreaseVariable(variableName;1)".
        ' The signature does put a space after it.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtIncreaseVariable,
                                    String.Format("IncreaseVariable(variableName{0}1)", ";"), String.Format("IncreaseVariable(variableName{0} int Value)", ";"),
                                    "Increases an Integer variable With a specific value."))

        ' The layout matches IncreaseVariable, and the example amount is 1.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtDecreaseVariable,
                                    String.Format("DecreaseVariable(variableName{0}1)", ";"), String.Format("DecreaseVariable(variableName{0} int Value)", ";"),
                                    "Decreases an Integer variable With a specific value"))

        ' Worked example: "CompareVariable(variableName;=
        ' ;variableName;"scriptGUIDWhenTrue";"scriptGUIDWhenFalse")". The operator sits between
        ' the two variable names.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtCompareVariable,
                                    String.Format("CompareVariable(variableName{0}= {0}variableName{0}""scriptGUIDWhenTrue""{0}""scriptGUIDWhenFalse"")", ";"), String.Format("CompareVariable(variableName{0} Operator{0} variableName{0} String ScriptGUIDWhenTrue{0} String ScriptGUIDWhenFalse)", ";"),
                                    "Compares two variables. Assign scripts To run In Case Of True And False. Leave empty To Not run a script." & vbCrLf & vbCrLf & "Use =, <>, < Or > As operators For comparison." & vbCrLf & vbCrLf & "Use the ? character As a variable For a random result Of 0 Or 1." & vbCrLf & "Use the ! character To Get the elapsed time In seconds."))

        ' Per the help text, the slot must be 1 to 9; the example uses slot 1.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtSaveVariableToSessionStats,
                                    String.Format("SaveVariableToSessionStats(variableName{0}1)", ";"), String.Format("SaveVariableToSessionStats(variableName{0} int CustomFieldSlot)", ";"),
                                    "Save a variable to one of the 9 custom fields in the current session statistics record. Please note that there are 1-9 custom field slots available."))

        ' This takes no arguments. Per the help text, it counts runs of the script that calls it.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtSaveScriptCountToSessionStats,
                                    "SaveScriptCountToSessionStats",
                                    "SaveScriptCountToSessionStats",
                                    "Keep track of how many times this script was run."))

        ' This takes no arguments and, per its help text, acts on the clue the running script
        ' belongs to and on earlier ones.
        l.Add(New ScriptFunction(True, ersMessageTypeGroups.Variables, ersMessageTypes.umtStrikeThroughClues,
                                    "StrikeThroughClues",
                                    "StrikeThroughClues",
                                    "Strike through this clue and all earlier strike through-enabled clues in this category/puzzle on the Game Master panel."))

        ' Reserved entries are registered with empty example and signature strings and are never
        ' offered. Anything that displays catalogue entries must cope with empty text.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtUnknown,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' This is another Reserved placeholder. Only its message type differs from the previous
        ' record.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtRestartClient,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' Like the Reserved records around it, this one takes the flag False and empty example and
        ' signature strings.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtAutomaticTimerChange,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' This is a Reserved placeholder. The help text is identical to the other Reserved
        ' records, so only the message type tells them apart.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtPacketDropped,
                                "",
                                "",
                                "Reserved function, do not use."))

        ' This is a Reserved record for umtUpdateClientVariables, never offered.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtUpdateClientVariables,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' The Ask and Return Reserved records come in pairs by name. Each gets its own placeholder
        ' entry.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtAskServerIP,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' This is the Return half of the umtAskServerIP pair, registered the same way.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtReturnServerIP,
                            "",
                            "",
                            "Reserved function, do not use."))

        ' This is a Reserved placeholder for umtAskServerApplicationVersion.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtAskServerApplicationVersion,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' This is the Return half of the application-version pair.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtReturnServerApplicationVersion,
                            "",
                            "",
                            "Reserved function, do not use."))

        ' This is a Reserved placeholder for umtAskServerRoomLastChangedDate.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtAskServerRoomLastChangedDate,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' This is the last Reserved record. The records not offered that follow keep their
        ' functional groups instead of Reserved.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Reserved, ersMessageTypes.umtReturnServerRoomLastChangedDate,
                                    "",
                                    "",
                                    "Reserved function, do not use."))

        ' From here on, every entry has the offered flag False. Each repeats the help text of an
        ' offered command above. ClearAllObjects, ClearMessages, TimedStopVideoFile,
        ' RunTimedScript, StopTimedScript, StopAllTimedScripts and the SetHeader entries carry the
        ' same wording.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtClearAllObjectsAfterSeconds,
                                    "ClearAllObjectsAfterSeconds(0)",
                                    "ClearAllObjectsAfterSeconds(int Seconds)",
                                    "Stops all playing media objects after a number Of seconds. Also clears message And any images."))

        ' These records sit in their functional groups, not in Reserved, so a consumer that
        ' filters only by group still sees them. The offered flag is what keeps them from being
        ' offered.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.MessageActions, ersMessageTypes.umtClearNonMediaObjectsAfterSeconds,
                                    "ClearNonMediaObjectsAfterSeconds(0)",
                                    "ClearNonMediaObjectsAfterSeconds(int Seconds)",
                                    "Clears message And image objects after a number Of seconds."))

        ' The example delay of 10 seconds matches TimedStopVideoFile, the offered record carrying
        ' the same help text.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.VideoActions, ersMessageTypes.umtStopVideoFileAfterSeconds,
                                   "StopVideoFileAfterSeconds(10)", "StopVideoFileAfterSeconds(int Seconds)",
                                   "Stops And hides current playing video file (If any) after a number Of seconds."))

        ' {1} fills in the script file extension, giving "RunScriptAfterSeconds("TimerName";
        ' "scriptfile.ers";0)".
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Scripting, ersMessageTypes.umtRunScriptAfterSeconds,
                      String.Format("RunScriptAfterSeconds(""TimerName""{0} ""scriptfile.{1}""{0}0)", ";", "ers"), String.Format("RunScriptAfterSeconds(String TimerName{0} String ScriptFileName{0} int Seconds)", ";"),
                      "Runs another script after a number Of seconds. The running script continues In the mean time. You can run multiple timed scripts simultaneously."))

        ' The TimerName here pairs with the first argument of RunScriptAfterSeconds, as
        ' StopTimedScript pairs with RunTimedScript.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Scripting, ersMessageTypes.umtStopRunScriptAfterSeconds,
                      "StopRunScriptAfterSeconds(""TimerName"")",
                      "StopRunScriptAfterSeconds(String TimerName)",
                      "Stops the running RunScriptAfterSeconds action."))

        ' This takes no arguments and stops every RunScriptAfterSeconds action, as
        ' StopAllTimedScripts does for timed scripts.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.Scripting, ersMessageTypes.umtStopAllRunScriptsAfterSeconds,
                      "StopAllRunScriptsAfterSeconds",
                      "StopAllRunScriptsAfterSeconds",
                      "Stops the running all active RunScriptAfterSeconds actions."))

        ' The example caption is the same text SetHeaderCaption uses.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimeRemainingCaption,
                                "SetTimeRemainingCaption(""Time remaining..."")",
                                "SetTimeRemainingCaption(String Caption)",
                                "Sets the value For the REMAINING label. Useful For language translations."))

        ' The literal 24 fills both the example and the help text. It does not read any constant
        ' from the constants class.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimeRemainingFontSize,
                                String.Format("SetTimeRemainingFontSize({0})", 24), "SetTimeRemainingFontSize(int Size)",
                                String.Format("Sets font size Of the TIME REMAINING label." & vbCrLf & vbCrLf & "The Default value Is {0}.", 24)))

        ' This has the same seven-argument layout as the other Set...Font records, with the
        ' literal 24 as {1}.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimeRemainingFont,
                                String.Format("SetTimeRemainingFont(""Times New Roman""{0} {1}{0} False{0} False{0} False{0} ""white""{0} ""transparent"")", ";", 24), String.Format("SetTimeRemainingFont(String FontFamily{0} int Size{0} bool Bold{0} bool Italic{0} bool DropShadow{0} String ForeColorName{0} String BackColorName)", ";"),
                                String.Format("Sets font family, size, bold, italic, shadow And colors Of the TIME REMAINING label." & vbCrLf & vbCrLf & "The Default size value Is {0}.", 24)))

        ' This is the last record added before the list is returned. It uses the same
        ' five-argument location layout as the label records in TextLayout.
        l.Add(New ScriptFunction(False, ersMessageTypeGroups.TextLayout, ersMessageTypes.umtSetTimeRemainingLocationSize,
                                String.Format("SetTimeRemainingLocationSize(10{0} 10{0} 10{0} 10{0} Center)", ";"), String.Format("SetTimeRemainingLocationSize(int Left{0} int Top{0} int Width{0} int Height{0} String TextAlignment)", ";"),
                                "Sets screen Location, Size And TextAlignment For the TIME REMAINING label." & vbCrLf & vbCrLf & "TextAlignment can be either Center, Left Or Right. You can also use TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter And BottomRight For more specificplacement In the label." & vbCrLf & vbCrLf & "Use the C (=Center) character To offset from center (example: C-100 or C+100) for left and top variables." & vbCrLf & vbCrLf & "Use % character for width and height to make a label a specific percentage of the screen size, or to place the top or left at a specific percentage of the screen."))

        ' Always returns a filled list and never Nothing.
        Return l
    End Function


End Class
