Imports System.IO
Imports System.Collections.Concurrent

''' <summary>
''' The game master's screen: runs the room of the slot and its scripts.
''' </summary>
Public Class formServer

    ''' <summary>
    ''' Set by the constructor. It adds "(debug)" to the title and makes runScript log each script
    ''' line as it runs.
    ''' </summary>
    Private isDebug As Boolean

    ' Game state, the same fields a roomSessionSnapshot keeps
    Public roomActive As Boolean = False
    Public roomPaused As Boolean = False
    ''' <summary>
    ''' Counts up from the game's start. The remaining time is InitialSeconds minus this, so adding
    ''' time lowers it and it can go below zero; with 3600 and 100 elapsed, 3500 seconds remain.
    ''' </summary>
    Public SecondsElapsed As Integer = 0
    Public activeKpiRecord As sessionRecord
    ''' <summary>
    ''' Timed actions already fired in this countdown, so each fires once. Reset and a looping
    ''' timer's wrap clear the list.
    ''' </summary>
    Public processedRoomHintsTimedGUID As New List(Of String)
    ''' <summary>
    ''' Names are compared without case, so "Score" and "score" are one variable.
    ''' </summary>
    Public variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' GUIDs of the clue buttons that refreshClues draws struck out.
    ''' </summary>
    Public ClueStrikeThroughGUIDs As New List(Of String)

    ''' <summary>
    ''' Replaced on every reset by the template's RemainingMinutes times 60.
    ''' </summary>
    Public InitialSeconds As Integer = 3600
    Public TimeFormat As String = "MMSS"
    ''' <summary>
    ''' When set, reaching zero restarts the countdown instead of losing. A LoopTimer command sets
    ''' it; reset and a new initial time clear it.
    ''' </summary>
    Public LoopTimer As Boolean = False
    Public isDemo As Boolean = True
    Public selectedLanguage As roomLanguage = Nothing
    ''' <summary>
    ''' Keeps the language dialog to once per game; resetRoom clears it.
    ''' </summary>
    Private languageChosen As Boolean = False
    ''' <summary>
    ''' Taken from the room settings in Load. startRoomGame clears it, so the game starts
    ''' automatically at most once per run.
    ''' </summary>
    Private autoStartOnJoin As Boolean = False
    Private clientJoined As Boolean = False
    Private demoMinutesRemaining As Integer = 15
    Private alertFile As String = constants.alertFileName
    Private serverAlertFile As String = constants.alertServerFileName
    ''' <summary>
    ''' How many runScript calls are nested. It caps scripts that run each other in a cycle.
    ''' </summary>
    Private scriptDepth As Integer = 0
    ''' <summary>
    ''' Set while the AfterTimerChange script runs, so timer commands inside that script do not
    ''' start it again.
    ''' </summary>
    Private inTimerChange As Boolean = False
    ''' <summary>
    ''' The last second already checked for schedules. secondTick moves it forward one second at a
    ''' time until it reaches Now.
    ''' </summary>
    Private lastScheduleCheck As Date = Now
    ''' <summary>
    ''' One pending timer per name, with names compared without case. Starting a name again replaces
    ''' its timer.
    ''' </summary>
    Private timedScripts As New Dictionary(Of String, Timer)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' A thread-safe queue. Handlers on other threads fill it, and processReceived empties it on
    ''' the window's thread.
    ''' </summary>
    Private received As New ConcurrentQueue(Of ersCommand)
    Private api As SimpleWebService

    Public Sub New(debug As Boolean)
        InitializeComponent()
        isDebug = debug
        Dim slot As Integer = startupParametersSingleton.Current.Slot
        ' The slot counts as licensed only from 1 up to activation.activationCount. With a count
        ' of 2, slots 0 and 3 run as demo.
        isDemo = Not (slot > 0 And slot <= activation.activationCount)
    End Sub

#Region "The game master's buttons"
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        resetRoom()
    End Sub

    Private Sub btnIntro_Click(sender As Object, e As EventArgs) Handles btnIntro.Click
        introRoom()
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        startRoomGame()
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        gmTimer(ersMessageTypes.umtToggleTimer, "")
    End Sub

    Private Sub btnPlusMinute_Click(sender As Object, e As EventArgs) Handles btnPlusMinute.Click
        gmTimer(ersMessageTypes.umtIncreaseRemainingTimeMinutes, "1")
    End Sub

    Private Sub btnMinusMinute_Click(sender As Object, e As EventArgs) Handles btnMinusMinute.Click
        gmTimer(ersMessageTypes.umtDecreaseRemainingTimeMinutes, "1")
    End Sub

    Private Sub btnWin_Click(sender As Object, e As EventArgs) Handles btnWin.Click
        winRoom()
    End Sub

    Private Sub btnLose_Click(sender As Object, e As EventArgs) Handles btnLose.Click
        loseRoom(False)
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        logFormSingleton.Current.Show()
    End Sub
#End Region

#Region "Start"
    ''' <summary>
    ''' Loads the room of the slot and opens the room link and the parts its settings enable. The
    ''' dialogs (home automation, snapshot) and the first reset are left to the Load event.
    ''' </summary>
    Public Sub startRoom()
        Dim room As localRoomObject = localRoomSingleton.Current
        demoTimer.Enabled = isDemo
        setFormTitle()

        Try
            ' A UDP link only receives. A TCP link also reports clients joining, which gets them
            ' the waiting screen and the timer.
            Select Case room.ConnectionType
                Case ConnectionTypes.UDP
                    AddHandler UdpConnector.Current.OnReceive, AddressOf linkReceived
                Case Else
                    AddHandler simpletcpConnectorServer.Current.OnReceive, AddressOf linkReceived
                    AddHandler simpletcpConnectorServer.Current.OnClientConnect, AddressOf clientConnected
            End Select
            ' A failure here is logged, not thrown, so the server window still opens without a
            ' room link.
            tcpUdpSender.Current.start()
        Catch ex As Exception
            logUtils.Current.log($"Could not open the room link on port {room.ServerBroadcastPort}: {ex.Message}", Visible)
        End Try

        If room.EnableAPI Then
            api = New SimpleWebService
            AddHandler api.OnRunAction, AddressOf apiRunAction
            ' Loopback is the fallback when the local IP cannot be read. The API then listens on
            ' localhost and on that address, both at APIPort.
            Dim lan As String = "127.0.0.1"
            Try
                lan = networkUtils.getLocalIP.ToString
            Catch
            End Try
            api.Start($"http://localhost:{room.APIPort}/", $"http://{lan}:{room.APIPort}/")
        End If

        If room.EnabledExternalControllers.Count > 0 Then
            AddHandler UdpExternalConnector.Current.OnReceive, AddressOf externalReceived
            externalTCPConnectorFactory.InitializeConnections()
            externalSerialConnectorFactory.InitializeConnections()
            For Each c In externalTCPConnectorFactory.externalConnectionsServer
                AddHandler c.OnReceive, AddressOf externalReceived
            Next
            For Each c In externalTCPConnectorFactory.externalConnectionsClient
                AddHandler c.OnReceive, AddressOf externalReceived
                ' Client connectors dial out to their controllers now; server connectors wait for
                ' controllers to connect.
                c.tryConnect(True)
            Next
            For Each c In externalSerialConnectorFactory.externalConnections
                AddHandler c.OnReceive, AddressOf externalReceived
            Next
        End If

        If room.EnableHAM Then AddHandler hamSingleton.onHamNotify, AddressOf hamNotify

        ' The clue buttons are built once here. Later, refreshClues only changes their fonts.
        fillClues()
        ' The tick timers start last, so secondTick and processReceived run only after the links
        ' and the clue panel are set up.
        secondTimer.Enabled = True
        receiveTimer.Enabled = True
    End Sub

    Private Sub formServer_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim room As localRoomObject = localRoomSingleton.Current
        If startupParametersSingleton.Current.Multi Then
            ' With several servers on one PC, each window goes to the room's preferred screen and
            ' preset location.
            Dim t As screenSizeTemplate = graphicsUtils.getScreenSizeTemplate(room.PreferredServerScreenNumber, room.PreferredPresetScreenLocation, Me)
            StartPosition = FormStartPosition.Manual
            Location = t.p
            Size = t.s
        End If
        startRoom()

        If room.EnableHAM Then hamSingleton.OpenManager()

        ' A snapshot that is found can be resumed. Declining deletes it and starts with a fresh
        ' reset.
        Dim sfi As snapShotFileInfo = roomSessionSnapshot.CheckForSnapshot
        If sfi.SnapShotDetected AndAlso MessageBox.Show($"A game of this room was interrupted on {sfi.SnapShotDateTime} after {formatUtils.GetTime(sfi.SecondsElapsed, "HHMMSS")}. Resume it?",
                                                        Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            loadSnapshot()
        Else
            roomSessionSnapshot.deleteSnapshotFile()
            resetRoom()
        End If
        ' An autostart room's game starts when the first players' screen has joined (processReceived),
        ' so General.Start reaches it; at once where one has joined already or the link is UDP.
        autoStartOnJoin = room.AutomaticallyStartServerOnRun
        If autoStartOnJoin AndAlso (room.ConnectionType = ConnectionTypes.UDP OrElse clientJoined) Then startRoomGame()
    End Sub

    Private Sub formServer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' An active game is saved on closing, so Load can offer to resume it at the next start.
        If roomActive Then saveSnapshot()
        If hamSingleton.Active Then hamSingleton.CloseManager()
    End Sub

    Private Sub setFormTitle()
        Text = $"Brisazo server - {localRoomSingleton.Current.RoomName}" & If(isDebug, " (debug)", "")
        If isDemo Then Text = $"DEMO MODE: {demoMinutesRemaining} minutes remaining in this session... - " & Text
    End Sub

    ''' <summary>
    ''' One minute of a demo session has passed; True when the 15 minutes are over.
    ''' </summary>
    Public Function demoMinuteTick() As Boolean
        ' Outside demo mode the count is left alone. Starting at 15, the 15th call returns True.
        If Not isDemo Then Return False
        demoMinutesRemaining -= 1
        setFormTitle()
        Return demoMinutesRemaining <= 0
    End Function

    Private Sub demoTimer_Tick(sender As Object, e As EventArgs) Handles demoTimer.Tick
        If demoMinuteTick() Then
            demoTimer.Enabled = False
            ' the game ends with the demo session: no snapshot to resume it from
            roomActive = False
            roomSessionSnapshot.deleteSnapshotFile()
            MessageBox.Show("Thank you for running the Brisazo Software demo." & vbCrLf &
                            $"Please purchase the full version to remove the {15} minute session limitation on rooms.",
                            "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Exit()
            ' Under mono, Application.Exit run inside a dialog's loop (the game-finished dialog may
            ' be open) ends only that loop, so the process is ended here.
            Environment.Exit(0)
        End If
    End Sub
#End Region

#Region "Receiving"
    ''' <summary>
    ''' Link, API, controller and home-automation events come from other threads; they are queued
    ''' here and run on the window's thread by processReceived.
    ''' </summary>
    Private Sub linkReceived(sender As Object, e As BaseMessageEventArgs)
        ' Queued rather than run, because this handler runs on the link's thread.
        Dim c As ersCommand = ersCommand.deserializeErsCommandFromString(e.Message)
        ' Commands stamped with a sequence come from a server or editor, such as our own UDP broadcasts.
        If c Is Nothing OrElse c.transferSequence > 0 OrElse c.roomGUID <> localRoomSingleton.Current.GUID Then Exit Sub
        received.Enqueue(c)
    End Sub

    ''' <summary>
    ''' A client that joins before the game starts gets the waiting screen; every client that joins
    ''' gets the game's timer and variables.
    ''' </summary>
    Private Sub clientConnected(sender As Object, e As BaseMessageEventArgs)
        ' Not active with zero seconds means no game has started since the last reset. The reset
        ' script runs again so the newcomer shows the waiting screen.
        If Not roomActive And SecondsElapsed = 0 Then received.Enqueue(New ersCommand(CStr(startupParametersSingleton.Current.Slot), ersMessageTypes.umtRunScript, constants.resetScript, localRoomSingleton.Current.GUID))
        ' processReceived turns this into the timer settings and variables sent to clients, and
        ' marks that a client has joined.
        received.Enqueue(New ersCommand(CStr(startupParametersSingleton.Current.Slot), ersMessageTypes.umtUpdateClientVariables, "", localRoomSingleton.Current.GUID))
    End Sub

    Private Sub apiRunAction(roomID As String, actionGUID As String)
        ' Only this slot's requests for an existing action are queued; unknown GUIDs are dropped
        ' here.
        If roomID <> CStr(startupParametersSingleton.Current.Slot) OrElse actionGUID Is Nothing Then Exit Sub
        If localRoomSingleton.Current.GetRhWithGUID(actionGUID) Is Nothing Then Exit Sub
        received.Enqueue(New ersCommand(roomID, ersMessageTypes.umtRunScript, actionGUID, localRoomSingleton.Current.GUID))
    End Sub

    Private Sub externalReceived(sender As Object, e As BaseMessageEventArgs)
        ' Both the text and its ASCII form are tried. The first one that names a script file in
        ' the room folder is queued.
        For Each s As String In {e.Message, e.MessageASCII}
            ' The splitter, null characters, spaces and line breaks are removed, so "door1"
            ' followed by a CR and LF matches the script door1.
            s = s.Replace(constants.tcpSplitter, "").Trim(ChrW(0), " "c, vbCr, vbLf)
            If scriptExists(s) Then
                received.Enqueue(New ersCommand(CStr(startupParametersSingleton.Current.Slot), ersMessageTypes.umtRunScript, s, localRoomSingleton.Current.GUID))
                Exit For
            End If
        Next
    End Sub

    Private Sub hamNotify(args As ZWaveLib.NodeUpdatedEventArgs)
        Dim v As String = utils.getStringFromObject(args.Event.Value).ToUpper
        ' A nonzero number or TRUE counts as open, so "255" is open and "0" or "FALSE" is closed.
        Dim isOpen As Boolean = Val(v) <> 0 Or v = "TRUE"
        For Each rh As roomHint In localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.HomeAutomation And x.HomeAutomationTrigger = CStr(args.NodeId))
            ' A trigger of type None fires on every update. HaAfterOpen fires only on open, and
            ' the other types only on closed.
            If rh.HomeAutomationTriggerType = HaTriggerTypes.None Or (rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterOpen) = isOpen Then
                received.Enqueue(New ersCommand(CStr(startupParametersSingleton.Current.Slot), ersMessageTypes.umtRunScript, rh.rhGUID, localRoomSingleton.Current.GUID))
            End If
        Next
    End Sub

    Private Sub receiveTimer_Tick(sender As Object, e As EventArgs) Handles receiveTimer.Tick
        processReceived()
    End Sub

    Public Sub processReceived()
        Dim c As ersCommand = Nothing
        ' The queue is emptied completely, so commands that arrive during the loop also run in
        ' this tick.
        While received.TryDequeue(c)
            Select Case c.MessageType
                Case ersMessageTypes.umtRunScript
                    runScript(c.Value)
                Case ersMessageTypes.umtStartTimer
                    ' a client's intro media finished (PlayVideoFileAndStartTimer): the game starts as with Start
                    startRoomGame()
                Case ersMessageTypes.umtUpdateClientVariables
                    ' a client joined (clientConnected): it takes the game's timer and variables
                    send(ersMessageTypes.umtTimerFormat, TimeFormat)
                    ' A joining client gets the initial time in whole minutes, then has the
                    ' elapsed seconds subtracted. With 3600 initial and 125 elapsed, it shows 60
                    ' minutes less 125 seconds.
                    send(ersMessageTypes.umtInitialRemainingTimeMinutes, CStr(InitialSeconds \ 60))
                    send(ersMessageTypes.umtDecreaseRemainingTimeSeconds, CStr(SecondsElapsed))
                    If LoopTimer Then send(ersMessageTypes.umtLoopTimer)
                    ' The client's timer runs only while the game is active and not paused.
                    send(If(roomActive And Not roomPaused, ersMessageTypes.umtStartTimer, ersMessageTypes.umtPauseTimer))
                    sendVariables()
                    clientJoined = True
                    ' The first client to join triggers a pending automatic start.
                    If autoStartOnJoin Then startRoomGame()
                Case ersMessageTypes.umtAskServerIP
                    send(ersMessageTypes.umtReturnServerIP, utils.getStringFromObject(networkUtils.getLocalIP))
                Case ersMessageTypes.umtAskServerApplicationVersion
                    send(ersMessageTypes.umtReturnServerApplicationVersion, utils.getApplicationVersion)
                Case ersMessageTypes.umtAskServerRoomLastChangedDate
                    send(ersMessageTypes.umtReturnServerRoomLastChangedDate, localRoomSingleton.Current.RoomTemplate.lastChanged.ToString("o"))
            End Select
        End While
    End Sub
#End Region

#Region "The game"
    Public Sub resetRoom()
        ' Timed scripts stop first, so none of them fires into the new game.
        stopAllTimedScripts()
        roomActive = False
        roomPaused = False
        SecondsElapsed = 0
        InitialSeconds = localRoomSingleton.Current.RoomTemplate.RemainingMinutes * 60
        TimeFormat = localRoomSingleton.Current.RoomTemplate.TimerFormat
        LoopTimer = False
        variables.Clear()
        ' Sent after clearing, so the clients' variables are emptied too.
        sendVariables()
        processedRoomHintsTimedGUID.Clear()
        ClueStrikeThroughGUIDs.Clear()
        selectedLanguage = Nothing
        languageChosen = False
        ' Hides the server-only alert by calling its click handler.
        lblAlertServerOnly_Click(Nothing, Nothing)
        roomSessionSnapshot.deleteSnapshotFile()
        ' Every reset opens a new statistics record, which startTimer later starts.
        activeKpiRecord = kpiSingleton.newRoomSession()
        ' The players' timer stops with the game's.
        send(ersMessageTypes.umtPauseTimer)
        ' The reset script runs after all state is cleared, so it sees empty variables and the
        ' full time.
        runScript(constants.resetScript)
        refreshClues()
        updateTimerLabel()
    End Sub

    ''' <summary>
    ''' Before the first screen of a game the game master picks the players' language, when the
    ''' room has more than one.
    ''' </summary>
    Private Function chooseLanguage() As Boolean
        ' Returns True with no dialog when a language was already chosen, when the room lists no
        ' languages, or when the window is hidden. It returns False only when the game master
        ' cancels, which stops the intro or start.
        If languageChosen Or localRoomSingleton.Current.SupportedLanguages.Count = 0 Or Not Visible Then Return True
        Dim f As New formGameStart
        f.setMineColor(localRoomSingleton.Current.PanelColor)
        If f.ShowDialog(Me) <> DialogResult.OK Then Return False
        ' Choosing "..." leaves selectedLanguage Nothing, so texts and media go out untranslated.
        If f.selectedISO <> "..." Then selectedLanguage = languageUtils.findRoomLanguageByString(f.selectedLanguage)
        languageChosen = True
        Return True
    End Function

    Public Sub introRoom()
        If chooseLanguage() Then runScript(constants.introScript)
    End Sub

    Public Sub startRoomGame()
        ' Cleared before any check, so any start attempt, even one that is ignored or cancelled,
        ' ends the wait for a joining client.
        autoStartOnJoin = False
        ' A second start during an active game is ignored.
        If roomActive OrElse Not chooseLanguage() Then Exit Sub
        runScript(constants.startScript)
        ' The server's own countdown starts first, and then the clients' timers.
        applyTimer(ersMessageTypes.umtStartTimer, "")
        send(ersMessageTypes.umtStartTimer)
    End Sub

    Private Sub startTimer()
        ' Only a game that is not yet active starts a statistics session. An Unfinished record,
        ' such as a resumed one, is continued, and any other record is replaced. A pause then
        ' toggle keeps roomActive True and opens no new session.
        If Not roomActive Then activeKpiRecord = kpiSingleton.startRoomSession(If(activeKpiRecord?.roomResult = sessionRoomResult.Unfinished, activeKpiRecord, Nothing))
        roomActive = True
        roomPaused = False
    End Sub

    Public Sub winRoom()
        finishRoom(sessionRoomResult.Win, constants.winScript)
    End Sub

    Public Sub loseRoom(insta As Boolean)
        ' The LoseRoom command loses instantly with the InstaLose script. The Lose button and the
        ' timer running out use the Lose script.
        If insta Then finishRoom(sessionRoomResult.InstaLose, constants.instaLoseScript) Else finishRoom(sessionRoomResult.Lose, constants.loseScript)
    End Sub

    Private Sub finishRoom(result As sessionRoomResult, script As String)
        Dim wasActive As Boolean = roomActive
        ' The session is finished only for a running game, so a second win or lose is not
        ' recorded.
        If roomActive Then kpiSingleton.finishRoomSession(activeKpiRecord, result)
        roomActive = False
        roomPaused = False
        roomSessionSnapshot.deleteSnapshotFile()
        ' The players' timer stops with the game's.
        send(ersMessageTypes.umtPauseTimer)
        runScript(script)
        updateTimerLabel()
        ' BeginInvoke shows the dialog after the current script and command have finished. It
        ' shows only when a running game ended and the window is visible.
        If wasActive And Visible Then BeginInvoke(New MethodInvoker(AddressOf showGameFinished))
    End Sub

    Private Sub showGameFinished()
        Dim f As New formGameFinished
        f.setMineColor(localRoomSingleton.Current.PanelColor)
        ' Confirming the finished dialog resets the room for the next game.
        If f.ShowDialog(Me) = DialogResult.OK Then resetRoom()
    End Sub

    ''' <summary>
    ''' A change of the timer by the game master: applied, sent, and followed by the
    ''' AfterTimerManipulation script.
    ''' </summary>
    Public Sub gmTimer(t As ersMessageTypes, value As String)
        applyTimer(t, value)
        send(t, value)
        ' Pause and resume do not count as a manual time change, so AfterManualTimerManipulation
        ' does not run for them.
        If t <> ersMessageTypes.umtToggleTimer Then runScript(constants.afterManualTimerManipulationScript)
    End Sub

    ''' <summary>
    ''' The timer commands also run on the server's own timer.
    ''' </summary>
    Private Sub applyTimer(t As ersMessageTypes, value As String)
        ' Val reads the leading number, so a non-numeric value gives 0.
        Dim n As Integer = CInt(Val(value))
        Select Case t
            ' A new initial time restarts the countdown and ends looping.
            Case ersMessageTypes.umtInitialRemainingTimeMinutes : InitialSeconds = n * 60 : SecondsElapsed = 0 : LoopTimer = False
            Case ersMessageTypes.umtLoopTimer : LoopTimer = True
            Case ersMessageTypes.umtTimerFormat : TimeFormat = value
            Case ersMessageTypes.umtStartTimer : startTimer()
            Case ersMessageTypes.umtPauseTimer : roomPaused = True
            ' Pauses a running game. Otherwise it calls startTimer, which also begins a game that
            ' was not active.
            Case ersMessageTypes.umtToggleTimer : If roomActive And Not roomPaused Then roomPaused = True Else startTimer()
            Case ersMessageTypes.umtIncreaseRemainingTimeHours : SecondsElapsed -= n * 3600
            Case ersMessageTypes.umtDecreaseRemainingTimeHours : SecondsElapsed += n * 3600
            ' Adding time lowers the elapsed count: one extra minute with 300 elapsed leaves 240.
            Case ersMessageTypes.umtIncreaseRemainingTimeMinutes : SecondsElapsed -= n * 60
            Case ersMessageTypes.umtDecreaseRemainingTimeMinutes : SecondsElapsed += n * 60
            Case ersMessageTypes.umtIncreaseRemainingTimeSeconds : SecondsElapsed -= n
            Case ersMessageTypes.umtDecreaseRemainingTimeSeconds : SecondsElapsed += n
            ' Sets the remaining time to n minutes. With 3600 initial and n = 10, the elapsed
            ' count becomes 3000.
            Case ersMessageTypes.umtJumpToTimer : SecondsElapsed = InitialSeconds - n * 60
        End Select
        updateTimerLabel()
        ' The range check relies on the enum order from IncreaseRemainingTimeHours to JumpToTimer.
        ' inTimerChange keeps the AfterTimerChange script from running itself again.
        If t >= ersMessageTypes.umtIncreaseRemainingTimeHours And t <= ersMessageTypes.umtJumpToTimer And Not inTimerChange Then
            inTimerChange = True
            runScript(constants.afterTimerChangeScript)
            inTimerChange = False
        End If
    End Sub

    Public Function RemainingSeconds() As Integer
        ' This can go negative after time is removed; updateTimerLabel shows such values as zero.
        Return InitialSeconds - SecondsElapsed
    End Function

    Private Sub updateTimerLabel()
        lblTimer.Text = formatUtils.GetTime(Math.Max(0, RemainingSeconds), TimeFormat) & If(roomPaused, " (paused)", "")
    End Sub

    Private Sub secondTimer_Tick(sender As Object, e As EventArgs) Handles secondTimer.Tick
        secondTick()
        If localRoomSingleton.Current.ConnectionType = ConnectionTypes.TCP Then
            lblClients.Text = $"Clients connected: {simpletcpConnectorServer.Current.NumberOfClientsConnected}"
        Else
            lblClients.Text = "Clients: UDP"
        End If
    End Sub

    ''' <summary>
    ''' One second of the game: the countdown and the actions it triggers, the schedules and the
    ''' snapshot.
    ''' </summary>
    Public Sub secondTick()
        ' Clue counter scripts are left out of every trigger below.
        Dim rhs As List(Of roomHint) = localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) Not x.ClueCounterScript).ToList
        ' schedules run on the PC clock, whether a game runs or not
        While lastScheduleCheck.AddSeconds(1) <= Now
            lastScheduleCheck = lastScheduleCheck.AddSeconds(1)
            For Each rh As roomHint In rhs.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedSchedule)
                If rh.TimedTriggerSchedule.isDue(lastScheduleCheck) Then runScript(rh.rhGUID)
            Next
        End While

        ' The countdown and its triggers advance only in a running, unpaused game.
        If Not roomActive Or roomPaused Then Exit Sub
        SecondsElapsed += 1
        For Each rh As roomHint In rhs.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Timed)
            ' A Timed action fires once, when the remaining time falls to its threshold. For
            ' TimedTrigger 5 and TimedTriggerSeconds 30, that is at 330 seconds left. A threshold
            ' above the starting time fires on the first second.
            If RemainingSeconds() <= rh.TimedTrigger * 60 + rh.TimedTriggerSeconds And Not processedRoomHintsTimedGUID.Contains(rh.rhGUID) Then
                processedRoomHintsTimedGUID.Add(rh.rhGUID)
                runScript(rh.rhGUID)
            End If
        Next
        For Each rh As roomHint In rhs.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedEverySecond)
            runScript(rh.rhGUID)
        Next
        ' roomActive is checked again, because a script in this tick may have ended the game.
        If roomActive And RemainingSeconds() <= 0 Then
            If LoopTimer Then
                ' Looping starts the countdown over and arms the Timed actions again.
                SecondsElapsed = 0
                processedRoomHintsTimedGUID.Clear()
            Else
                loseRoom(False)
            End If
        End If
        ' Saves every RoomSnapshotIntervalSeconds of game time, with 0 or less taken as 1. An
        ' interval of 30 saves at 30, 60 and so on.
        If roomActive And SecondsElapsed Mod Math.Max(1, localRoomSingleton.Current.RoomSnapshotIntervalSeconds) = 0 Then saveSnapshot()
        updateTimerLabel()
    End Sub
#End Region

#Region "Snapshots"
    Public Sub saveSnapshot()
        ' The lists are handed over as they are, and the variables go through setVariables.
        Dim rs As New roomSessionSnapshot With {.roomActive = roomActive, .roomPaused = roomPaused, .savedRemoteIP = "", .SecondsElapsed = SecondsElapsed,
            .activeKpiRecord = activeKpiRecord, .processedRoomHintsTimedGUID = processedRoomHintsTimedGUID, .ClueStrikeThroughGUIDs = ClueStrikeThroughGUIDs}
        rs.setVariables(variables)
        roomSessionSnapshot.SaveRoomSnapshot(rs)
    End Sub

    ''' <summary>
    ''' Resumes an interrupted game: the room's screens are set up again, the saved state is put
    ''' back, the clients' timers follow and AfterLoadSnapshot runs.
    ''' </summary>
    Public Sub loadSnapshot()
        ' Read before resetRoom, because the reset deletes the snapshot file.
        Dim rs As roomSessionSnapshot = roomSessionSnapshot.LoadRoomSnapshot
        resetRoom()
        ' The start script builds the screens again. Its variables are then replaced by the saved
        ' ones.
        runScript(constants.startScript)
        variables.Clear()
        If rs.variables IsNot Nothing Then
            For Each v As KeyValuePair(Of String, Object) In rs.getVariables
                variables(v.Key) = v.Value
            Next
        End If
        sendVariables()
        SecondsElapsed = rs.SecondsElapsed
        If rs.activeKpiRecord IsNot Nothing Then
            ' the saved copy replaces the one in the statistics
            kpiSingleton.Current.sessionRecordItems.RemoveAll(Function(x) x.ID = rs.activeKpiRecord.ID)
            activeKpiRecord = rs.activeKpiRecord
        End If
        If rs.processedRoomHintsTimedGUID IsNot Nothing Then processedRoomHintsTimedGUID = rs.processedRoomHintsTimedGUID
        If rs.ClueStrikeThroughGUIDs IsNot Nothing Then ClueStrikeThroughGUIDs = rs.ClueStrikeThroughGUIDs
        roomActive = rs.roomActive
        roomPaused = rs.roomPaused
        ' Clients subtract the elapsed seconds from their countdown, which resetRoom has left
        ' paused.
        send(ersMessageTypes.umtDecreaseRemainingTimeSeconds, CStr(SecondsElapsed))
        If roomActive And Not roomPaused Then send(ersMessageTypes.umtStartTimer)
        refreshClues()
        updateTimerLabel()
        ' Runs last, so the script sees the restored variables and timer.
        runScript(constants.afterLoadSnapshotScript)
    End Sub
#End Region

#Region "Game master's controls"
    ''' <summary>
    ''' The clues (Manual actions) in the order of the panel: by category, then by name.
    ''' </summary>
    Public Function clueList() As List(Of roomHint)
        ' Clue counter scripts are not shown as clues.
        Return localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Manual And Not x.ClueCounterScript).OrderBy(Function(x) x.Category).ThenBy(Function(x) x.Name).ToList
    End Function

    Private Sub fillClues()
        pnlClues.Controls.Clear()
        Dim category As String = Nothing
        For Each rh As roomHint In clueList()
            ' A heading goes before the first clue and at every change of category. This relies on
            ' clueList's order. An empty category is shown as constants.categoryClues.
            If pnlClues.Controls.Count = 0 OrElse rh.Category <> category Then
                category = rh.Category
                pnlClues.Controls.Add(New Label With {.Text = If(category = "", constants.categoryClues, category), .AutoSize = True, .Font = New Font(Font, FontStyle.Bold),
                                      .Image = reslib.getClueCategoryImages(If(rh.CategoryImage, "")), .ImageAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(20, 4, 0, 4)})
            End If
            Dim btn As New Button With {.Text = rh.Name, .Tag = rh.rhGUID, .Width = 300, .TextAlign = ContentAlignment.MiddleLeft}
            ' The Tag holds the action's GUID, which is also the name of its script.
            AddHandler btn.Click, Sub(s, ev) runScript(CStr(DirectCast(s, Button).Tag))
            pnlClues.Controls.Add(btn)
        Next
    End Sub

    Private Sub refreshClues()
        For Each btn As Button In pnlClues.Controls.OfType(Of Button)
            btn.Font = New Font(Font, If(ClueStrikeThroughGUIDs.Contains(CStr(btn.Tag)), FontStyle.Strikeout, FontStyle.Regular))
        Next
    End Sub

    ''' <summary>
    ''' Strikes through this clue and the earlier strike-through clues of its category.
    ''' </summary>
    Private Sub strikeThroughClues(scriptGUID As String)
        Dim rh As roomHint = localRoomSingleton.Current.GetRhWithGUID(scriptGUID)
        If rh Is Nothing Then Exit Sub
        ' Walks the category's clues in panel order up to this one. Earlier clues are struck only
        ' if flagged StrikeThroughClues. With A flagged, B not and C calling, A and C are struck.
        ' A caller that is not a clue strikes every flagged clue of its category.
        For Each c As roomHint In clueList().Where(Function(x) x.Category = rh.Category)
            If (c.StrikeThroughClues Or c Is rh) And Not ClueStrikeThroughGUIDs.Contains(c.rhGUID) Then ClueStrikeThroughGUIDs.Add(c.rhGUID)
            If c Is rh Then Exit For
        Next
        refreshClues()
    End Sub

    Public Sub sendManualMessage(message As String)
        If message.Trim = "" Then Exit Sub
        ' The message is sent wrapped in quotes.
        send(ersMessageTypes.umtSetMessage, """" & message & """")
        If localRoomSingleton.Current.SendAlertAfterEveryMessage Then send(ersMessageTypes.umtAlert)
        runScript(constants.afterManualMessageScript)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        sendManualMessage(txtMessage.Text)
        txtMessage.Text = ""
    End Sub

    Private Sub txtMessage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMessage.KeyDown
        If e.KeyCode = Keys.Enter Then btnSend.PerformClick()
    End Sub

    ''' <summary>
    ''' resetRoom also calls this with Nothing arguments to hide the alert.
    ''' </summary>
    Private Sub lblAlertServerOnly_Click(sender As Object, e As EventArgs) Handles lblAlertServerOnly.Click
        lblAlertServerOnly.Visible = False
        lblAlertServerOnly.Text = ""
    End Sub

    Private Sub playAlert(file As String, isServerAlert As Boolean)
        ' The server alert sounds even when muted; other alerts sound here unless muted or
        ' the client plays them on this same computer.
        If file = "" Or (Not isServerAlert And (startupParametersSingleton.Current.Mute Or startupParametersSingleton.Current.Same)) Then Exit Sub
        mediaUtils.PlayBackgroundSoundFileOnce(FileUtils.GetRoomResource(file, Nothing), False)
    End Sub
#End Region

#Region "The script runner"
    Private Function scriptExists(name As String) As Boolean
        ' Names with slashes or ".." are rejected, so only files directly in the room folder can
        ' run.
        Return name <> "" AndAlso Not name.Contains("\") AndAlso Not name.Contains("/") AndAlso Not name.Contains("..") AndAlso
            File.Exists(FileUtils.GetRoomResource(name, Nothing))
    End Function

    ''' <summary>
    ''' Runs a script of the room folder line by line. An action runs only when its
    ''' TriggerConditions hold.
    ''' </summary>
    Public Sub runScript(scriptName As String)
        ' Quotes are removed, so "intro" in quotes and intro name the same script.
        scriptName = scriptName.Replace("""", "").Trim
        If Not scriptExists(scriptName) Then
            If scriptName <> "" Then logUtils.Current.log($"Script not found: {scriptName}", False)
            Exit Sub
        End If
        Dim rh As roomHint = localRoomSingleton.Current.GetRhWithGUID(scriptName)
        ' Conditions apply only to scripts that are actions; other scripts always run.
        If rh IsNot Nothing AndAlso Not conditionsMet(rh.TriggerConditions) Then Exit Sub
        ' When 21 scripts are already nested, the next one is logged and skipped.
        If scriptDepth > 20 Then
            logUtils.Current.log($"Scripts nested too deep at {scriptName}", False)
            Exit Sub
        End If
        scriptDepth += 1
        For Each line As String In File.ReadAllLines(FileUtils.GetRoomResource(scriptName, Nothing))
            If line.Trim = "" Then Continue For
            If isDebug Then logUtils.Current.log($"{scriptName} > {line.Trim}", False)
            Try
                ' Each line becomes one command. An error is logged and the remaining lines still
                ' run.
                runCommand(New ersCommand(CStr(startupParametersSingleton.Current.Slot), line.Trim, localRoomSingleton.Current.GUID), scriptName)
            Catch ex As Exception
                logUtils.Current.log($"Error in script {scriptName} at {line.Trim}: {ex.Message}", False)
            End Try
        Next
        scriptDepth -= 1
    End Sub

    Public Function conditionsMet(conditions As List(Of TriggerCondition)) As Boolean
        ' An empty or missing list holds; otherwise every condition must hold.
        If conditions Is Nothing Then Return True
        For Each tc As TriggerCondition In conditions
            If Not testCondition(tc, utils.getStringFromObject(getVariable(tc.variable))) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' A variable, ? for a random 0 or 1, ! for the seconds elapsed, or else the text itself.
    ''' </summary>
    Private Function getVariable(name As String) As Object
        ' An unknown name comes back as its own text, so comparisons can use literals: "5"
        ' compares as 5.
        If name = "?" Then Return utils.getRandomValue
        If name = "!" Then Return SecondsElapsed
        If variables.ContainsKey(name) Then Return variables(name)
        Return name
    End Function

    Private Sub sendVariables()
        ' Each variable is sent as its name and value joined by varSeparator, and the pairs are
        ' joined by varLineSeparator.
        send(ersMessageTypes.umtUpdateClientVariables, String.Join(constants.varLineSeparator, variables.Select(Function(v) v.Key & constants.varSeparator & utils.getStringFromObject(v.Value))))
    End Sub

    Private Sub send(t As ersMessageTypes, Optional value As String = "")
        mainConnector.Current.sendCommand(CStr(startupParametersSingleton.Current.Slot), t, value)
    End Sub

    ''' <summary>
    ''' Texts and media go out in the language chosen for the game, where the room has them.
    ''' </summary>
    Private Function translate(c As ersCommand) As String
        If selectedLanguage Is Nothing Then Return c.Value
        ' Only the first argument is translated; the other arguments are passed through unchanged.
        Dim p As List(Of String) = c.Value.Split(constants.varSeparator).ToList
        Dim first As String = p(0).Trim.Replace("""", "")
        Select Case c.MessageType
            Case ersMessageTypes.umtSetMessage, ersMessageTypes.umtSetHeaderCaption
                ' Matches the chosen language by ISO code only.
                Dim rt As roomTranslation = localRoomSingleton.Current.RoomTranslations.FirstOrDefault(Function(x) x.originalString = first AndAlso x.roomLang.lang.ISO = selectedLanguage.lang.ISO)
                ' Messages are re-quoted as sendManualMessage sends them; header captions are not
                ' quoted.
                If rt IsNot Nothing Then p(0) = If(c.MessageType = ersMessageTypes.umtSetMessage, """" & rt.translatedString & """", rt.translatedString)
            Case ersMessageTypes.umtPlayAudioFile, ersMessageTypes.umtPlayVideoFile, ersMessageTypes.umtPlayAudioFileAndStartTimer, ersMessageTypes.umtPlayVideoFileAndStartTimer, ersMessageTypes.umtSetImage, ersMessageTypes.umtSetScreenBackgroundImage
                ' The file is looked up for the chosen language, then sent relative to the room
                ' folder by cutting off CurrentRoomPath.
                p(0) = FileUtils.GetRoomResource(first, selectedLanguage).Substring(localRoomSingleton.Current.CurrentRoomPath.Length)
        End Select
        Return String.Join(constants.varSeparator, p)
    End Function

    ''' <summary>
    ''' Runs one command where its help text says: server-side commands here, timer commands here
    ''' and on the clients, everything else on the clients.
    ''' </summary>
    Public Sub runCommand(c As ersCommand, scriptName As String)
        ' Arguments are trimmed, and arg returns an empty string for any missing one.
        Dim p() As String = c.Value.Split(constants.varSeparator).Select(Function(x) x.Trim).ToArray
        Dim arg = Function(i As Integer) If(i < p.Length, p(i), "")
        Select Case c.MessageType
            Case ersMessageTypes.umtUnknown
                If c.Value <> "" Then logUtils.Current.log($"Unknown command in {scriptName}: {c.Value}", False)
            Case ersMessageTypes.umtRunScript
                runScript(arg(0))
            Case ersMessageTypes.umtRunScriptAfterSeconds, ersMessageTypes.umtRunTimedScript
                ' The arguments are the timer name, then the script, then the seconds.
                startTimedScript(arg(0), arg(1), CInt(Val(arg(2))))
            Case ersMessageTypes.umtStopRunScriptAfterSeconds, ersMessageTypes.umtStopTimedScript
                stopTimedScript(arg(0))
            Case ersMessageTypes.umtStopAllRunScriptsAfterSeconds, ersMessageTypes.umtStopAllTimedScripts
                stopAllTimedScripts()
            Case ersMessageTypes.umtSetVariable
                ' Numeric text is stored as an Integer, so "5" becomes 5 and "abc" stays text.
                variables(arg(0)) = If(IsNumeric(arg(1)), CObj(CInt(arg(1))), arg(1))
                sendVariables()
            Case ersMessageTypes.umtIncreaseVariable, ersMessageTypes.umtDecreaseVariable
                ' A missing variable starts at 0. With score 3, DecreaseVariable score 2 leaves 1.
                Dim v As Integer = CInt(Val(utils.getStringFromObject(If(variables.ContainsKey(arg(0)), variables(arg(0)), 0))))
                variables(arg(0)) = v + If(c.MessageType = ersMessageTypes.umtIncreaseVariable, 1, -1) * CInt(Val(arg(1)))
                sendVariables()
            Case ersMessageTypes.umtCompareVariable
                ' Runs the fourth argument when the comparison holds and the fifth otherwise. An
                ' unknown operator counts as not holding.
                runScript(If(compareVariables(arg(0), arg(1), arg(2)), arg(3), arg(4)))
            Case ersMessageTypes.umtSaveVariableToSessionStats
                If activeKpiRecord IsNot Nothing Then kpiSingleton.updateCustomVariable(activeKpiRecord, CInt(Val(arg(1))), getVariable(arg(0)))
            Case ersMessageTypes.umtSaveScriptCountToSessionStats
                If activeKpiRecord IsNot Nothing Then kpiSingleton.IncreaseScriptCountStats(activeKpiRecord, scriptName)
            Case ersMessageTypes.umtStrikeThroughClues
                ' Clues are struck relative to the script running this line.
                strikeThroughClues(scriptName)
            Case ersMessageTypes.umtWinRoom
                winRoom()
            Case ersMessageTypes.umtLoseRoom
                loseRoom(True)
            Case ersMessageTypes.umtAlertServerOnly
                lblAlertServerOnly.Text = formClient.withVariables(c.Value, variables)
                lblAlertServerOnly.Visible = True
                lblAlertServerOnly.BringToFront()
                ' Uses the server alert file when its first part exists in the room folder, and
                ' the general alert file otherwise.
                playAlert(If(File.Exists(FileUtils.GetRoomResource(serverAlertFile.Split(constants.varSeparator)(0), Nothing)), serverAlertFile, alertFile), True)
            Case ersMessageTypes.umtSetAlertServerOnlyLocationSize
                lblAlertServerOnly.Bounds = formClient.layoutRect(p.ToList, ClientSize)
                If arg(4) <> "" Then lblAlertServerOnly.TextAlign = utils.getAlignment(arg(4))
            Case ersMessageTypes.umtSetServerAlertFile
                serverAlertFile = c.Value
            Case ersMessageTypes.umtSetAlertFile
                alertFile = c.Value
                ' Set here and on the clients, because both can play this alert.
                send(c.MessageType, c.Value)
            Case ersMessageTypes.umtAlert
                playAlert(alertFile, False)
                send(c.MessageType, c.Value)
            Case ersMessageTypes.umtShellOnServer
                FileUtils.Shell(formClient.withVariables(c.Value, variables))
            Case ersMessageTypes.umtSendSMTPEmailOnServer
                utils.sendEmail(formClient.withVariables(arg(0), variables), formClient.withVariables(arg(1), variables), formClient.withVariables(arg(2), variables), If(arg(3) = "", "", FileUtils.GetRoomResource(arg(3), Nothing)))
            Case ersMessageTypes.umtAPICall
                APICallUtils.APICall(formClient.withVariables(c.Value, variables))
            Case ersMessageTypes.umtPrintDocumentOnServer
                FileUtils.PrintDocument(FileUtils.GetRoomResource(c.Value, Nothing))
            Case ersMessageTypes.umtBroadcastSimpleCommand
                If localRoomSingleton.Current.ConnectionType = ConnectionTypes.UDP Then UdpConnector.Current.sendSimpleCommand(c.Value) Else simpletcpConnectorServer.Current.sendSimpleCommand(c.Value)
            Case ersMessageTypes.umtBroadcastExternalControllerCommand
                broadcastExternal(c.Value)
            Case ersMessageTypes.umtHaSetSwitch, ersMessageTypes.umtHaToggleSwitch
                ' A node is looked up by its id only while the home-automation manager is active.
                Dim node As ZWaveLib.ZWaveNode = If(hamSingleton.Active, hamSingleton.Current.controller.Nodes.FirstOrDefault(Function(n) CStr(n.Id) = arg(0)), Nothing)
                If node Is Nothing Then
                    logUtils.Current.log($"{c.MessageType}({c.Value}): no such home-automation node", False)
                Else
                    ' Toggle flips the switch; Set uses the second argument as a Boolean.
                    node.SwitchOn = If(c.MessageType = ersMessageTypes.umtHaToggleSwitch, Not node.SwitchOn, CBool(arg(1)))
                End If
            Case ersMessageTypes.umtForceServerIntercomListen
                logUtils.Current.log($"{c.MessageType}({c.Value}): not available on this server", False)
            ' The range relies on the enum order; these commands change the server's timer and the
            ' clients' timers.
            Case ersMessageTypes.umtInitialRemainingTimeMinutes To ersMessageTypes.umtJumpToTimer, ersMessageTypes.umtTimerFormat
                applyTimer(c.MessageType, c.Value)
                send(c.MessageType, c.Value)
            Case ersMessageTypes.umtSetVideoFileTimer
                ' "!" becomes the elapsed seconds, so a video can be started at the game's current
                ' time.
                send(c.MessageType, c.Value.Replace("!", CStr(SecondsElapsed)))
            Case ersMessageTypes.umtRestartClient, ersMessageTypes.umtAutomaticTimerChange, ersMessageTypes.umtPacketDropped, ersMessageTypes.umtUpdateClientVariables,
                 ersMessageTypes.umtAskServerIP To ersMessageTypes.umtReturnServerRoomLastChangedDate
                ' reserved
            Case Else
                ' Every other command goes to the clients, translated for the chosen language.
                send(c.MessageType, translate(c))
        End Select
    End Sub

    Private Function compareVariables(a As String, op As String, b As String) As Boolean
        Dim conditions As New Dictionary(Of String, varComparisons) From {{"=", varComparisons.EqualsTo}, {"<>", varComparisons.NotEqualsTo}, {">", varComparisons.HigherThan},
            {">=", varComparisons.HigherThanOrEqualsTo}, {"<", varComparisons.LowerThan}, {"<=", varComparisons.LowerThanOrEqualsTo}}
        If Not conditions.ContainsKey(op) Then Return False
        ' Each side is read with getVariable, so it can be a variable name or a literal.
        Dim tc As New TriggerCondition With {.condition = conditions(op), .myValue = utils.getStringFromObject(getVariable(b))}
        Return testCondition(tc, utils.getStringFromObject(getVariable(a)))
    End Function

    Private Function testCondition(tc As TriggerCondition, value As String) As Boolean
        Try
            ' Compares as numbers when both sides are numeric and as text otherwise. Any error
            ' counts as not holding.
            Return If(IsNumeric(tc.myValue) AndAlso IsNumeric(value), TriggerCondition.testVariable(tc, value), TriggerCondition.testStringValue(tc, value))
        Catch
            Return False
        End Try
    End Function

    Private Sub broadcastExternal(value As String)
        If localRoomSingleton.Current.EnabledExternalControllers.Count = 0 Then Exit Sub
        Dim id As Integer = 0
        ' An optional leading numeric controller id, followed by varSeparator, picks one
        ' controller. Id 0 or no id sends to the UDP controller and to every controller.
        If value.Contains(constants.varSeparator) AndAlso IsNumeric(value.Split(constants.varSeparator)(0)) Then
            id = CInt(value.Split(constants.varSeparator)(0))
            value = value.Substring(value.IndexOf(constants.varSeparator) + 1).Trim
        End If
        If id = 0 Then UdpExternalConnector.Current.sendSimpleCommand(value)
        For Each c In externalTCPConnectorFactory.externalConnectionsServer.Where(Function(x) id = 0 Or x.ExternalControllerID = id)
            c.sendExternalControllerCommand(value)
        Next
        For Each c In externalTCPConnectorFactory.externalConnectionsClient.Where(Function(x) id = 0 Or x.ExternalControllerID = id)
            c.sendExternalControllerCommand(value)
        Next
        For Each c In externalSerialConnectorFactory.externalConnections.Where(Function(x) id = 0 Or x.ExternalControllerID = id)
            c.sendExternalControllerCommand(value)
        Next
    End Sub

    Private Sub startTimedScript(timerName As String, script As String, seconds As Integer)
        ' Starting a name again replaces its pending timer.
        stopTimedScript(timerName)
        ' Zero seconds becomes a 1 millisecond interval.
        Dim t As New Timer With {.Interval = Math.Max(1, seconds * 1000)}
        AddHandler t.Tick, Sub()
                               ' The timer is stopped before the script runs, so it fires once and
                               ' the script can start the same name again.
                               stopTimedScript(timerName)
                               runScript(script)
                           End Sub
        timedScripts(timerName) = t
        t.Start()
    End Sub

    Private Sub stopTimedScript(timerName As String)
        If Not timedScripts.ContainsKey(timerName) Then Exit Sub
        ' Disposing stops the timer; removing it frees the name.
        timedScripts(timerName).Dispose()
        timedScripts.Remove(timerName)
    End Sub

    Private Sub stopAllTimedScripts()
        ' The keys are copied, because stopTimedScript removes entries from the dictionary.
        For Each n As String In timedScripts.Keys.ToList
            stopTimedScript(n)
        Next
    End Sub
#End Region
End Class
