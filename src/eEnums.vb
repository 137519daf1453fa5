'Enums.vb
'Enumerations for message systems

Public Enum ERSVersions As Integer

    ''' <summary>
    ''' Values are sequential ordinals after vUnknown, not the numbers in the member names, so v47
    ''' is 9; a zero-initialized field reads as vUnknown.
    ''' </summary>
    vUnknown = 0
    v25 = 1
    v27 = 2
    v30 = 3
    v31 = 4
    v32 = 5
    v34 = 6
    v40 = 7
    v41 = 8
    v47 = 9

End Enum

''' <summary>
''' Every member has an explicit value from 0 to 12, so reordering these lines changes no value.
''' </summary>
Public Enum ersMessageTypeGroups As Integer

    MessageActions = 0
    TimerActions = 1
    ImageActions = 2
    AudioActions = 3
    VideoActions = 4
    BackgroundLayout = 5
    TextLayout = 6
    ClientInput = 7
    Scripting = 8
    Connectivity = 9
    HomeAutomation = 10
    Variables = 11
    Reserved = 12

End Enum

''' <summary>
''' ERS message types
''' </summary>
Public Enum ersMessageTypes As Integer  'these enumerations represent all existing ERS command types. If you wish to add additional command types PRECEED the command with an underscore

    ''' <summary>
    ''' Only this member is given a value; each later member counts up by one, so umtAlert is 1 and
    ''' umtAlertServerOnly is 2, and inserting or removing any member shifts the integer of every
    ''' member after it.
    ''' </summary>
    umtUnknown = 0
#Region "Phase 2 Commands"

    umtAlert
    umtAlertServerOnly
    umtSetAlertServerOnlyLocationSize
    umtRunScript
    umtRunScriptAfterSeconds
    umtStopRunScriptAfterSeconds
    umtStopAllRunScriptsAfterSeconds
    umtRunTimedScript
    umtStopTimedScript
    umtStopAllTimedScripts
    umtRestartClient 'this should be deprecated

    umtAutomaticTimerChange

    umtSetScreenBackColor
    umtSetScreenBackgroundImage
    umtClearScreenBackgroundImage
    umtSetHeaderCaption

    umtInitialRemainingTimeMinutes
    umtLoopTimer
    umtStartTimer
    umtPauseTimer
    umtToggleTimer

    umtIncreaseRemainingTimeHours
    umtDecreaseRemainingTimeHours
    umtIncreaseRemainingTimeMinutes
    umtDecreaseRemainingTimeMinutes
    umtIncreaseRemainingTimeSeconds
    umtDecreaseRemainingTimeSeconds
    umtJumpToTimer

    umtSetFontFamily
    umtSetFontBold
    umtSetFontItalic
    umtSetFontShadow
    umtSetFontColor
    umtSetTimeRemainingCaption
    umtSetTimeRemainingFontSize
    umtSetTimeRemainingFont
    umtSetTimeRemainingLocationSize
    umtSetHeaderFontSize
    umtSetTimerFontSize
    umtSetSubtimerFontSize
    umtSetMessageFontSize
    umtSetHeaderFont
    umtSetTimerFont
    umtSetSubtimerFont
    umtSetMessageFont
    umtSetHeaderLocationSize
    umtSetTimerLocationSize
    umtSetSubtimerLocationSize
    umtSetMessageLocationSize
    umtTimerVisible
    umtTimerFormat

    umtSetMessage
    umtClearMessage

    umtSetImage
    umtFlickerImage
    umtClearImage
    umtSetImageLocationSize

    umtSetClientScreenPower

    umtPlayAudioFile
    umtPlayAudioFileAndStartTimer
    umtChangeAudioVolume
    umtStopAllAudio
    umtSetAlertFile
    umtSetServerAlertFile

    umtPlayVideoFile
    umtPlayVideoFileAndStartTimer
    umtSetVideoFileTimer
    umtOffsetVideoFileTimer
    umtPauseVideoFile
    umtResumeVideoFile
    umtStopVideoFile
    umtTimedStopVideoFile
    umtStopVideoFileAfterSeconds
    umtSetVideoLocationSize

    umtClearAllObjects
    umtTimedClearAllObjects
    umtClearAllObjectsAfterSeconds
    umtClearMessages
    umtStopMediaObjects

    umtClearNonMediaObjects
    umtTimedClearNonMediaObjects
    umtClearNonMediaObjectsAfterSeconds
    umtClearMediaObjects

    umtShellOnServer
    umtShellOnClient

    umtWinRoom
    umtLoseRoom

    umtAddButton
    umtRemoveButton
    umtRemoveAllButtons
    umtSetButtonFont

    umtAddKeyCode
    umtRemoveKeyCode
    umtRemoveAllKeyCodes
    umtSetKeyCodeNotFoundScript
    umtClearKeyCodeNotFoundScript

#End Region

#Region "Phase 3 Commands"

    ''' <summary>
    ''' Region directives do not restart numbering; umtSetVariable continues from
    ''' umtClearKeyCodeNotFoundScript.
    ''' </summary>
    umtSetVariable
    umtIncreaseVariable
    umtDecreaseVariable
    umtCompareVariable
    umtSaveVariableToSessionStats
    umtSaveScriptCountToSessionStats

    umtStrikeThroughClues

    umtBroadcastSimpleCommand
    umtBroadcastExternalControllerCommand
#End Region

#Region "Phase 4 Commands"
    umtAPICall
    umtPacketDropped
    umtUpdateClientVariables

#End Region

#Region "Phase 5.0 Commands"

    umtPrintDocumentOnServer
    umtPrintDocumentOnClient

    umtSendSMTPEmailOnServer

    umtShutDownClientComputer
    umtRestartClientComputer

#End Region

#Region "Phase 5.1 Commands"

    umtHaSetSwitch
    umtHaToggleSwitch

    umtForceServerIntercomListen

    umtAskServerIP
    umtReturnServerIP

    umtAskServerApplicationVersion
    umtReturnServerApplicationVersion

    umtAskServerRoomLastChangedDate
    umtReturnServerRoomLastChangedDate

#End Region

End Enum

''' <summary>
''' slUnknown is 0 and the rest count up implicitly, so sl1a is 1 and sl6f is 11.
''' </summary>
Public Enum screenLocations As Integer

    slUnknown = 0
    sl1a
    sl4a
    sl4b
    sl4c
    sl4d
    sl6a
    sl6b
    sl6c
    sl6d
    sl6e
    sl6f

End Enum

''' <summary>
''' Without explicit values None is 0, Win 1 and Lose 2, the same integers as the matching
''' sessionRoomResult members.
''' </summary>
Public Enum endGameActions As Integer
    None
    Win
    Lose

End Enum

Public Enum mouseDownTypes As Integer

    mdtNone = 0
    mdtResize = 1
    mdtMove = 2

End Enum

''' <summary>
''' Undetermined is 0, the value an uninitialized variable of this type holds.
''' </summary>
Public Enum StartupTypes As Integer

    Undetermined = 0
    Editor = 1
    Client = 2
    Server = 3

End Enum


Public Enum radPreviewMode As Integer

    None = 0
    RoomWizard = 1
    ActionWizard = 2

End Enum

Public Enum HintTypes As Integer

    None = 0
    ButtonOnly = 1
    ButtonCounter = 2
    ButtonCounterUp = 3

End Enum

Public Enum introMediaType As Integer
    Video = 0
    Audio = 1
End Enum

''' <summary>
''' utils.getRoomResult turns these into text, giving InstaLose its own string apart from Lose.
''' </summary>
Public Enum sessionRoomResult As Integer
    Unfinished = 0
    Win = 1
    Lose = 2
    InstaLose = 3
End Enum

Public Enum RoomHintTriggerTypes As Integer
    None = 0
    Manual = 1
    Timed = 2
    TimedEverySecond = 3
    TimedSchedule = 4
    KeypadEntry = 5
    HomeAutomation = 6
End Enum

Public Enum TimedScheduleTypes As Integer
    OneTime = 0
    DateRange = 1
    Monthly = 2
End Enum

''' <summary>
''' Ask is 0, so a zero-initialized rule asks rather than acting silently.
''' </summary>
Public Enum importRule As Integer
    Ask = 0
    SilentOverwrite = 1
    SilentSkip = 2
End Enum

Public Enum printFileLocation As Integer
    Client = 0
    Server = 1
    Both = 2
End Enum

Public Enum ClearScreenActions As Integer
    NoAction = 0
    ClearAll = 1
    ClearMessageImage = 2
    ClearMessageImageButtons = 3
End Enum

''' <summary>
''' vmClear sits between vmSet and the arithmetic modifiers, so those run from 2 to 5.
''' </summary>
Public Enum varModifiers As Integer
    vmSet = 0
    vmClear = 1
    vmIncreaseBy = 2
    vmDecreaseBy = 3
    vmMultiplyBy = 4
    vmDivideBy = 5
End Enum

''' <summary>
''' Each strict comparison is followed by its inclusive form, higher pair before lower pair.
''' </summary>
Public Enum varComparisons As Integer
    EqualsTo = 0
    NotEqualsTo = 1
    HigherThan = 2
    HigherThanOrEqualsTo = 3
    LowerThan = 4
    LowerThanOrEqualsTo = 5
End Enum

Public Enum LayoutEvents As Integer

    Waiting = 0
    Intro = 1
    Gamestart = 2
    Win = 3
    Lose = 4
    Timed = 5

End Enum

''' <summary>
''' TopLeft is the only corner member.
''' </summary>
Public Enum EdgeEnums As Integer

    None = 0
    Right = 1
    Left = 2
    Top = 3
    Bottom = 4
    TopLeft = 5

End Enum

''' <summary>
''' These values are independent of ersMessageTypes.umtHaSetSwitch and umtHaToggleSwitch, whose
''' integers come from their position in that enum.
''' </summary>
Public Enum HaActionTypes As Integer

    None = 0
    HaSetSwitchOn = 1
    HaSetSwitchOff = 2
    HaToggleSwitch = 3

End Enum

''' <summary>
''' None is 0 here as in HaActionTypes, so both default to no action.
''' </summary>
Public Enum HaTriggerTypes As Integer

    None = 0
    HaAfterOpen = 1
    HaAfterClose = 2

End Enum

''' <summary>
''' TCP is 0 here but 1 in ExternalControllerConnectionType, so the same name does not share a value
''' across the two enums.
''' </summary>
Public Enum ConnectionTypes As Integer

    TCP = 0
    UDP = 1

End Enum

Public Enum ExternalControllerConnectionType As Integer

    Serial = 0
    TCP = 1
    TCPServer = 2
    TCPClient = 3

End Enum

''' <summary>
''' Cancel is 0, so a zero-initialized style reads as Cancel.
''' </summary>
Public Enum RoomExportStyles As Integer

    Cancel = 0
    Complete = 1
    ExccludeMovies = 2
    ScriptsOnly = 3

End Enum

''' <summary>
''' lblHeader is explicitly 0 and the rest count up implicitly, so lblSubtimer is 4 and lblImage is
''' 6.
''' </summary>
Public Enum labelTypes As Integer

    lblHeader = 0
    lblTimer
    lblMessage
    lblButton
    lblSubtimer
    lblVideoControl
    lblImage

End Enum
