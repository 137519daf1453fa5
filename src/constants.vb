''' <summary>
''' Holds compile-time constants shared across the program: text separators, default ports and
''' fonts, command-line switches, file names and filters, category names, and the names of the
''' special scripts run at game events. Several values are built from others, so changing
''' defaultExtension changes every special script name at once.
''' </summary>
Public Class constants
    Public Const latestVersion As ERSVersions = ERSVersions.v41
    Public Const hash As String = "YOUR_HASH_SECRET"


    'structure
    Public Const varSeparator As Char = ";"c
    Public Const varLineSeparator As Char = "$"c
    Public Const screenSplitter As String = "**SCREENSPLITTER**" 'because this string will never be used in sentences, we can split on this one
    ''' <summary>
    ''' A String rather than a Char because the remark marker is two characters long.
    ''' </summary>
    Public Const scriptRemarkCharacters As String = "//"
    ''' <summary>
    ''' splitterStart and splitterStop form a parenthesis pair; varStart and varStop below form a
    ''' bracket pair but are kept as Strings.
    ''' </summary>
    Public Const splitterStart As Char = "("c
    Public Const splitterStop As Char = ")"c
    Public Const autoGenPrefix As String = ":autogen:"
    ''' <summary>
    ''' noAction starts with splitterStart and ends with splitterStop, and so does
    ''' disconnectedPrefix.
    ''' </summary>
    Public Const noAction As String = "(no action)"
    Public Const varStart As String = "["
    Public Const varStop As String = "]"
    Public Const disconnectedPrefix As String = "(CORRUPTED - PLEASE REFACTOR)"
    ''' <summary>
    ''' Both UDP prefixes end in a colon, so the text after one is found by skipping the prefix's
    ''' length, e.g. 3 characters for UDPIPreturn.
    ''' </summary>
    Public Const UDPIPrequest As String = "IPREQUEST:"
    Public Const UDPIPreturn As String = "IP:"

    Public Const filePrefix_Full As String = "Full"
    Public Const filePrefix_NoMovies As String = "NoMovies"
    Public Const filePrefix_ScriptsOnly As String = "ScriptsOnly"

    Public Const helpfilePDFname As String = "BrisazoGuide.pdf"

    Public Const demoRoomFilename As String = "DemoProjects.zip"
    Public Const oldDemoRoomFilenameV1 As String = "SampleRoom.zip"
    Public Const oldDemoRoomFilenameV2 As String = "SampleRoom (v2.1).zip"
    Public Const oldDemoRoomFilenameV25 As String = "SampleRoom (v2.5).zip"
    Public Const oldDemoRoomFilenameV30 As String = "SampleRoom (v3.0).zip"
    Public Const oldDemoRoomFilenameV31 As String = "SampleRoom (v3.1).zip"

    Public Const trendsReportFileName As String = "ersTrends.mrt"


    'defaults
    Public Const DEFAULT_roomName As String = "Untitled room"
    ''' <summary>
    ''' Default ports for server broadcast, microphone UDP and external controllers; all three
    ''' differ, so they do not collide on one machine.
    ''' </summary>
    Public Const DEFAULT_ServerBroadcastPort As Integer = 13001
    Public Const DEFAULT_MicrophoneUdpPort As Integer = 13901
    Public Const DEFAULT_ExternalControllerPort As Integer = 13801
    Public Const DEFAULT_ServerBruteForceMessagingRetries As Integer = 1
    Public Const DEFAULT_ServerPanelColor As String = "SlateGray"

    'Startup parameters
    Public Const ARG_CLIENT As String = "/CLIENT"
    ''' <summary>
    ''' Switches are full strings including the leading slash; ARG_ROOMEDITOR is a prefix of
    ''' ARG_ROOMEDITORNEWSCRIPT, so a prefix test for the former would also match the latter.
    ''' </summary>
    Public Const ARG_SERVER As String = "/SERVER"
    Public Const ARG_DEBUG As String = "/DEBUG"
    Public Const ARG_EDITOR As String = "/EDITOR"
    Public Const ARG_ROOMEDITOR As String = "/ROOMEDITOR"
    Public Const ARG_ROOMEDITORNEWSCRIPT As String = "/ROOMEDITORNEWSCRIPT"
    Public Const ARG_SCRIPTEDITOR As String = "/SCRIPTEDITOR"
    Public Const ARG_SLOT As String = "/SLOT"
    Public Const ARG_MUTE As String = "/MUTE"
    Public Const ARG_MULTI As String = "/MULTI"
    Public Const ARG_SAME As String = "/SAME"

    Public Const FILENAME_ROOMSETTINGS As String = "SETTINGS.XML"
    Public Const FILENAME_KPI As String = "SESSIONS.XML"
    ''' <summary>
    ''' Holds a {0} placeholder for String.Format; formatting it with slot 2 gives
    ''' SNAPSHOT_SLOT2.XML.
    ''' </summary>
    Public Const FILENAME_SNAPSHOT As String = "SNAPSHOT_SLOT{0}.XML"

    Public Const WebserviceName As String = "BrisazoSoftware"

    ''' <summary>
    ''' A multi-character marker for splitting several commands out of one TCP string; a long marker
    ''' makes an accidental match inside a command unlikely.
    ''' </summary>
    Public Const tcpSplitter As String = "_NEXT_ERSCOMMAND_"

    ''' <summary>
    ''' Semicolon-separated wildcard patterns, one per allowed file type.
    ''' </summary>
    Public Const ImagesFilter As String = "*.jpg;*.png;*.bmp" 'filter for imagetypes allowed
    Public Const AudioFilter As String = "*.mp3;*.wav" 'filter for audiotypes allowed
    Public Const VideoFilter As String = "*.avi;*.mp4;*.mov" 'filter for videotypes allowed

    ''' <summary>
    ''' Has no leading dot; the script names below add the dot themselves.
    ''' </summary>
    Public Const defaultExtension As String = "ers"

    Public Const alertFileName As String = "alert.mp3"
    Public Const alertServerFileName As String = "serverAlert.mp3"


    Public Const defaultFont As String = "Times New Roman"
    Public Const defaultFontSizeHeader As Integer = 24
    Public Const defaultFontSizeTimer As Integer = 48
    Public Const defaultFontSizeMessage As Integer = 32

    'categories
    Public Const categoryGeneral As String = "General"
    ''' <summary>
    ''' categoryActions holds the text Script, not Action; deprecatedAction below keeps the older
    ''' value.
    ''' </summary>
    Public Const categoryActions As String = "Script"
    Public Const categoryTimedEvents As String = "Timed event (timer)"
    Public Const categoryTimedEventsSchedule As String = "Timed event (schedule)"
    Public Const categoryTimedEventsEverySecond As String = "Timed event (every second)"
    Public Const categoryClues As String = "Clue"
    Public Const categoryHomeAutomation As String = "Home automation"
    Public Const categoryKeyPadEntry As String = "Keypad entry"

    'special scripts
    Public Const generalScriptsFilter As String = "General.*." & defaultExtension
    ''' <summary>
    ''' The generalScriptsFilter wildcard matches each of these names, e.g. General.Reset.ers; a new
    ''' special script must keep the General. prefix and the extension to match it too.
    ''' </summary>
    Public Const resetScript As String = "General.Reset." & defaultExtension
    Public Const introScript As String = "General.Intro." & defaultExtension
    Public Const startScript As String = "General.Start." & defaultExtension
    Public Const winScript As String = "General.Win." & defaultExtension
    Public Const loseScript As String = "General.Lose." & defaultExtension
    Public Const instaLoseScript As String = "General.InstaLose." & defaultExtension
    Public Const afterManualTimerManipulationScript As String = "General.AfterTimerManipulation." & defaultExtension
    Public Const afterTimerChangeScript As String = "General.AfterTimerChange." & defaultExtension
    Public Const afterLoadSnapshotScript As String = "General.AfterLoadSnapshot." & defaultExtension
    Public Const afterManualMessageScript As String = "General.AfterManualMessage." & defaultExtension

    'default text for intro/start screen
    Public Const startWelcomeLabel As String = "Get ready... "
    Public Const startHeaderLabel As String = "Time remaining"

    'default text for win/lose screen
    Public Const winMessage As String = "CONGRATULATIONS!#You escaped the room!"
    Public Const loseMessage As String = "You FAILED and are doomed#to roam here FOREVER!"

    'default variable names (specials)
    Public Const autoGenHintVarName As String = "HintTokens"
    ''' <summary>
    ''' Still a Const despite the line breaks, because vbCrLf is itself a constant; every bullet but
    ''' the last is followed by a blank line.
    ''' </summary>
    Public Const AfterImportMessage As String = "After importing a room, please remember to:" & vbCrLf & vbCrLf &
                                " - Make sure all computers run the same version of Brisazo Software" & vbCrLf & vbCrLf &
                                " - Make sure all computers have power saving settings and screensavers disabled" & vbCrLf & vbCrLf &
                                " - When using different fonts, make sure all computers have the proper fonts installed"

    'default name for new microcontrollers
    Public Const newMicrocontrollerName As String = "New microcontroller"

    'These are here as a temp fix to change the CATEGORY from GENERAL to ALL when loading/saving a script
    Public Const All As String = "All"
    'DEPRECATED
    Public Const deprecatedGeneral As String = "General"
    ''' <summary>
    ''' deprecatedGeneral holds the same text as categoryGeneral, so a comparison against either
    ''' cannot tell an old General category from a current one.
    ''' </summary>
    Public Const deprecatedAction As String = "Action"
    Public Const deprecatedTimed As String = "Timed"
    Public Const deprecatedManual As String = "Manual"
    Public Const deprecatedHam As String = "Ham"
End Class
