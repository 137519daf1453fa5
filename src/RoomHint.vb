''' <summary>
''' Holds the settings for one room action. They cover how it is triggered (manual, timed, keypad,
''' home automation, conditions), what it does (message, media, print, email, API call,
''' home-automation command, timer and scene changes, buttons, variables) and which follow-up steps
''' run after it. The constructor gives nearly every property a default, creates new lists and
''' layout objects, and assigns a fresh GUID, so a new action can be edited and saved at once. When
''' loaded through XmlSerializer, these defaults are replaced by any stored values. Title and Timed
''' build the display text from TriggerType, Name and the timed minute and second fields.
''' </summary>
Public Class roomHint
    'holds all of the settings for Action/Non-player prompts (hints) to be run in rooms

    Public Property rhGUID As String 'Unique ID used to track the room hint
    Public Property Name As String 'Name for the action
    Public Property Category As String 'Category Name to group actions
    Public Property CategoryImage As String 'Category Image to display
    Public Property TrackStatistics As Boolean 'does this action contribute to Clue Counter & Solved Puzzle stats

    Public Property AutoGenerateScriptCode As Boolean 'set to true when the script code is to automatically be generated from the other settings

    ''' <summary>
    ''' Has no As clause, so its type is Object; it can hold the Integer 0 set in New or text
    ''' carrying the ";eq" suffix.
    ''' </summary>
    Public Property ClueCounterChange  'The difference in value if the clue counter is incremented or decremented or changed to a value with ";eq" after the number.

    Public Property TriggerType As RoomHintTriggerTypes
    ''' <summary>
    ''' Minute part of a timed trigger; Timed shows it with the "m" suffix next to
    ''' TimedTriggerSeconds.
    ''' </summary>
    Public Property TimedTrigger As Integer
    Public Property TimedTriggerSeconds As Integer
    Public Property TimedTriggerSchedule As TimedSchedule

    Public Property KeypadTrigger As String
    Public Property KeypadRemoveKeyAfterCorrectEntry As Boolean
    Public Property KeypadTriggerIncorrectScript As String
    'read and written only by the old wizards (newRoomWizard2 and 3); not kept in the room's settings
    <Xml.Serialization.XmlIgnore> Public Property KeypadTriggerCorrectScript As String
    ''' <summary>
    ''' Never set in New, so it starts False, and it is False again after any XmlSerializer load
    ''' because the attribute skips it.
    ''' </summary>
    <Xml.Serialization.XmlIgnore> Public Property DecreaseHintCounter As Boolean
    Public Property HomeAutomationTrigger As String
    Public Property HomeAutomationTriggerType As HaTriggerTypes

    Public Property MessageTextAction As String
    Public Property MessageTextColor As String
    Public Property ImageFileAction As String
    Public Property BackgroundImageAction As Boolean
    Public Property FullScreenImageAction As Boolean
    Public Property FlickeringImage As Boolean
    Public Property FlickeringImageInterval As Integer
    Public Property AudioFileAction As String
    Public Property AudioChannelAction As Integer
    Public Property AudioVolumeAction As Integer
    Public Property AudioFileLoop As Boolean
    Public Property VideoFileAction As String
    Public Property PrintFileAction As String
    Public Property PrintFileActionLocation As printFileLocation
    Public Property APICall As String
    Public Property EmailActionAddress As String
    Public Property EmailActionSubject As String
    Public Property EmailActionMessage As String
    Public Property HomeAutomationAction As String
    Public Property BroadcastMessageTextAction As String
    Public Property ExternalDeviceID As Integer
    Public Property GMMessage As String

    Public Property HomeAutomationActionType As HaActionTypes

    Public Property ClearNonMediaObjects As Boolean
    Public Property StrikeThroughClues As Boolean
    Public Property ClearMediaObjects As Boolean
    Public Property RemoveAllButtons As Boolean
    Public Property ChangeTimer As Integer
    Public Property ChangeTimerSeconds As Integer
    Public Property JumpToTimer As Integer
    Public Property StopAfterSeconds As Integer
    Public Property FollowUpScript As String

    Public Property EndGameAction As EndGameActions

    ''' <summary>
    ''' Created empty in New, so code can add to it without a null check; an empty list adds no
    ''' conditions.
    ''' </summary>
    Public Property TriggerConditions As List(Of TriggerCondition)


    Public Property SceneClearScreen As ClearScreenActions
    Public Property SceneStopAudioVideo As Boolean
    Public Property SceneBackground As String 'image or video file name or color code or "no action"
    Public Property SceneAudioLevels As List(Of AudioLevelInstruction)

    Public Property SetSceneFont As Boolean
    Public Property SceneFont As localRoomLayoutLabelObject
    Public Property SceneHeaderText As String
    Public Property SceneHeaderObject As localRoomLayoutLabelObject
    Public Property SceneTimerObject As localRoomLayoutLabelObject
    Public Property SceneMessageObject As localRoomLayoutLabelObject
    Public Property SceneImageObject As localRoomLayoutLabelObject
    Public Property SceneVideoLoop As Boolean
    Public Property SceneVideoFullscreen As Boolean
    Public Property SceneVideoObject As localRoomLayoutLabelObject
    Public Property SetVariables As List(Of VariableInstruction)
    Public Property FollowUpSubtimer As Boolean
    Public Property FollowUpSubtimerObject As localRoomLayoutLabelObject
    Public Property FollowUpClearScreen As ClearScreenActions
    Public Property FollowUpActionConditions As List(Of TriggerCondition)
    Public Property Buttons As List(Of localRoomLayoutLabelObject)
    Public Property ChangeLabelLocations As Boolean
    Public Property ClueCounterScript As Boolean

    ''' <summary>
    ''' XmlSerializer calls this parameterless constructor before it assigns stored elements, so any
    ''' element missing from saved data keeps the default set here.
    ''' </summary>
    Public Sub New()
        rhGUID = ""
        Name = "Action"
        Category = ""
        CategoryImage = ""
        TrackStatistics = False

        AutoGenerateScriptCode = True
        ClueCounterChange = 0

        TriggerType = RoomHintTriggerTypes.Manual
        TimedTrigger = 0
        TimedTriggerSeconds = 0
        ' Each collection and layout object gets its own new instance, so edits to one action
        ' never reach another action created the same way.
        TimedTriggerSchedule = New TimedSchedule
        KeypadTrigger = ""
        KeypadRemoveKeyAfterCorrectEntry = True
        KeypadTriggerIncorrectScript = ""
        HomeAutomationTrigger = ""
        HomeAutomationTriggerType = HaTriggerTypes.None


        MessageTextAction = ""
        MessageTextColor = ""
        ImageFileAction = ""
        BackgroundImageAction = False
        ' Two defaults here differ from the rest: image actions start full screen and keypad keys
        ' are removed after a correct entry.
        FullScreenImageAction = True
        FlickeringImage = False
        FlickeringImageInterval = 100
        AudioFileAction = ""
        AudioChannelAction = 0
        AudioVolumeAction = 100
        AudioFileLoop = False
        VideoFileAction = ""
        PrintFileAction = ""
        PrintFileActionLocation = printFileLocation.Client
        APICall = ""
        EmailActionAddress = ""
        EmailActionSubject = ""
        EmailActionMessage = ""
        HomeAutomationAction = ""
        BroadcastMessageTextAction = ""
        ExternalDeviceID = 0
        GMMessage = ""
        HomeAutomationActionType = HaActionTypes.None


        ClearNonMediaObjects = False
        StrikeThroughClues = False
        ClearMediaObjects = False
        RemoveAllButtons = False
        ChangeTimer = 0
        ChangeTimerSeconds = 0
        JumpToTimer = 0
        StopAfterSeconds = 0
        FollowUpScript = ""

        EndGameAction = EndGameActions.None

        TriggerConditions = New List(Of TriggerCondition)

        SceneClearScreen = ClearScreenActions.NoAction
        SceneStopAudioVideo = False
        SceneBackground = ""
        SceneAudioLevels = New List(Of AudioLevelInstruction)

        SetSceneFont = False
        SceneFont = New localRoomLayoutLabelObject
        SceneHeaderText = ""
        SceneHeaderObject = New localRoomLayoutLabelObject
        SceneTimerObject = New localRoomLayoutLabelObject
        SceneMessageObject = New localRoomLayoutLabelObject
        SceneImageObject = New localRoomLayoutLabelObject
        SceneVideoLoop = False
        SceneVideoFullscreen = False
        SceneVideoObject = New localRoomLayoutLabelObject

        SetVariables = New List(Of VariableInstruction)
        FollowUpSubtimer = False
        FollowUpSubtimerObject = New localRoomLayoutLabelObject
        FollowUpClearScreen = ClearScreenActions.NoAction
        FollowUpActionConditions = New List(Of TriggerCondition)
        Buttons = New List(Of localRoomLayoutLabelObject)
        ChangeLabelLocations = False

        ClueCounterScript = False


        ' rhGUID was set to "" above, so this always runs in the constructor; format "B" gives the
        ' GUID in braces with hyphens. A stored rhGUID replaces it when the object is
        ' deserialized.
        If rhGUID = "" Then rhGUID = System.Guid.NewGuid.ToString("B")

    End Sub


    ''' <summary>
    ''' Only Timed triggers get a time prefix; every other trigger type falls through the empty Case
    ''' Else to the plain Name.
    ''' </summary>
    Public Function Title() As String
        Select Case TriggerType
            Case RoomHintTriggerTypes.Timed
                ' Example: TimedTrigger 5, TimedTriggerSeconds 7, Name "Door" gives "At 05m 07s -
                ' Door".
                Return $"{Timed()} - {Name}"
            Case Else

        End Select
        Return Name
    End Function

    ''' <summary>
    ''' Returns "" for any trigger type other than Timed, so callers can concatenate the result
    ''' without checking it.
    ''' </summary>
    Public Function Timed() As String

        Select Case TriggerType
            Case RoomHintTriggerTypes.Timed
                ' PadLeft only pads to at least two characters: 5 becomes "05", 125 stays "125",
                ' and no range limit is applied to either value.
                Return $"At {CStr(TimedTrigger).PadLeft(2, "0"c)}m {CStr(TimedTriggerSeconds).PadLeft(2, "0"c)}s"
            Case Else

        End Select
        Return ""
    End Function
End Class
