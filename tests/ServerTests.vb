Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets

Public Class ServerTests
    ''' <summary>
    ''' One free port, picked once for the whole class, serves as every room's broadcast link;
    ''' NewRoom sets it and Connect dials it.
    ''' </summary>
    Private Shared ReadOnly linkPort As Integer = FreePort()

    ''' <summary>A fresh room in a new rooms folder, loaded the way the server loads its slot.</summary>
    Private Shared Function NewRoom(slot As Integer) As localRoomObject
        UseNewRoom(slot)
        startupParametersSingleton.Current.StartupType = StartupTypes.Server
        kpiSingleton.reloadKpiFile()
        Dim room As localRoomObject = localRoomSingleton.Current
        ' The link port is shared by all tests. One remaining minute means every countdown here
        ' starts at 60 seconds.
        room.ServerBroadcastPort = linkPort
        room.ServerSendTimerInterval = 1
        room.RoomTemplate.RemainingMinutes = 1
        Return room
    End Function

    ''' <summary>An action with a hand-written script.</summary>
    Private Shared Function AddAction(room As localRoomObject, name As String, ParamArray lines() As String) As roomHint
        ' AutoGenerateScriptCode is off for these actions; their script is exactly the lines
        ' written to the GUID-named room resource.
        Dim rh As New roomHint With {.Name = name, .TriggerType = RoomHintTriggerTypes.None, .AutoGenerateScriptCode = False}
        room.RoomTemplate.roomHints.Add(rh)
        File.WriteAllLines(FileUtils.GetRoomResource(rh.rhGUID, Nothing), lines)
        Return rh
    End Function

    Private Shared Function NewServer(room As localRoomObject) As formServer
        ' Actions must be added before this call: the config is saved and the scripts rebuilt
        ' before the server is constructed and reset.
        localRoomSingleton.saveRoomConfig()
        room.RoomTemplate.rebuildScripts()
        Dim s As New formServer(False)
        s.resetRoom()
        Return s
    End Function

    ''' <summary>A client on the server's link; what it receives goes to received.</summary>
    Private Shared Function Connect(received As Action(Of ersCommand)) As simpleTcpConnectorClient
        ' Each received message is deserialised and handed to received. Connecting must succeed or
        ' the test fails here.
        Dim client As New simpleTcpConnectorClient("127.0.0.1", linkPort)
        AddHandler client.OnReceive, Sub(s, e) received(ersCommand.deserializeErsCommandFromString(e.Message))
        Assert.True(client.tryConnect(True).isConnected)
        Return client
    End Function

    Private Shared Sub Tick(server As formServer, seconds As Integer)
        ' Advances the server by calling secondTick once per simulated second, with no real
        ' waiting.
        For i As Integer = 1 To seconds
            server.secondTick()
        Next
    End Sub

    ''' <summary>Answers one SMTP conversation on smtp and returns the mail's text.</summary>
    Private Shared Function ReceiveMail(smtp As TcpListener) As String
        Using c As TcpClient = smtp.AcceptTcpClient(), r As New StreamReader(c.GetStream), w As New StreamWriter(c.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim body As New Text.StringBuilder
            w.WriteLine("220 test")
            Dim line As String = r.ReadLine()
            While line IsNot Nothing AndAlso Not line.StartsWith("QUIT")
                ' The commands go into the transcript too; one that asks for TLS ends it.
                body.AppendLine(line)
                If line = "STARTTLS" Then Exit While
                ' The 250- prefix marks a continued reply, so EHLO's answer advertises STARTTLS
                ' and is completed by the 250 ok below.
                If line.StartsWith("EHLO") Then w.WriteLine("250-STARTTLS")
                If line = "DATA" Then
                    w.WriteLine("354 go on")
                    line = r.ReadLine()
                    ' Message lines are read until the single dot that ends SMTP data.
                    While line <> "."
                        body.AppendLine(line)
                        line = r.ReadLine()
                    End While
                End If
                w.WriteLine("250 ok")
                line = r.ReadLine()
            End While
            w.WriteLine("221 bye")
            Return body.ToString
        End Using
    End Function

    ''' <summary>Clients start the game and run actions; all get its timer, variables and commands; a reset clears them.</summary>
    <Fact>
    Public Sub ClientsStartTheGameRunActionsAndFollowItsTimer()
        Dim room As localRoomObject = NewRoom(26)
        Dim rh As roomHint = AddAction(room, "Door", "SetVariable(x;5)", "SetMessage(""Hi"")", "AlertServerOnly(""Door [x]"")")
        Dim server As formServer = NewServer(room)
        ' The start script gains a variable and LoopTimer, whose effects a client joining later
        ' must receive.
        File.AppendAllLines(FileUtils.GetRoomResource(constants.startScript, Nothing), {"SetVariable(started;1)", "LoopTimer"})
        server.startRoom()
        Dim got As New ConcurrentQueue(Of ersCommand)
        ' True when any message received so far has this type and this value.
        Dim sent = Function(t As ersMessageTypes, v As String) got.Any(Function(c) c.MessageType = t And c.Value = v)
        Dim client As simpleTcpConnectorClient = Connect(Sub(c) got.Enqueue(c))

        ' The client starts the game with an umtStartTimer command addressed to slot 26 and the
        ' room's GUID.
        client.sendCommand(New ersCommand("26", ersMessageTypes.umtStartTimer, "", room.GUID))
        Assert.True(PumpUntil(Function() server.roomActive))
        Assert.Equal(1, server.variables("started"))
        ' Five simulated seconds pass before a second client joins.
        Tick(server, 5)
        ' The new queue also collects the first client's messages, because both lambdas capture
        ' the variable got rather than a particular queue.
        got = New ConcurrentQueue(Of ersCommand)
        Connect(Sub(c) got.Enqueue(c))
        ' A client joining mid-game is caught up: five seconds taken off the clock, the timer
        ' started and looping, and the current variables sent as name;value.
        Assert.True(PumpUntil(Function() sent(ersMessageTypes.umtDecreaseRemainingTimeSeconds, "5") And sent(ersMessageTypes.umtStartTimer, "") And
                                  sent(ersMessageTypes.umtLoopTimer, "") And sent(ersMessageTypes.umtUpdateClientVariables, "started;1")))
        Assert.True(sent(ersMessageTypes.umtInitialRemainingTimeMinutes, "1"))

        ' InitialRemainingTimeMinutes is run as a script line, after which LoopTimer reads False.
        server.runCommand(New ersCommand("26", "InitialRemainingTimeMinutes(2)", room.GUID), "")
        Assert.False(server.LoopTimer)
        got = New ConcurrentQueue(Of ersCommand)
        ' A reset sends a timer pause and an empty variable list.
        server.resetRoom()
        Assert.True(PumpUntil(Function() sent(ersMessageTypes.umtPauseTimer, "") And sent(ersMessageTypes.umtUpdateClientVariables, "")))

        ' Running the action from a client broadcasts its SetMessage with the quotes kept and
        ' sends x as x;5.
        client.sendCommand(New ersCommand("26", ersMessageTypes.umtRunScript, rh.rhGUID, room.GUID))
        Assert.True(PumpUntil(Function() sent(ersMessageTypes.umtSetMessage, """Hi""") And sent(ersMessageTypes.umtUpdateClientVariables, "x;5")))
        Assert.Equal(5, server.variables("x"))
        ' [x] in the alert text is replaced by the variable's value, 5.
        Assert.Equal("Door 5", server.lblAlertServerOnly.Text)
        ' Broadcast commands carry a transfer sequence above zero, while AlertServerOnly stays on
        ' the server.
        Assert.Contains(got, Function(c) c.MessageType = ersMessageTypes.umtSetMessage And c.Value = """Hi""" And c.transferSequence > 0)
        Assert.DoesNotContain(got, Function(c) c.MessageType = ersMessageTypes.umtAlertServerOnly)
    End Sub

    ''' <summary>The countdown runs timed actions, moves with the game master and loses the game at zero.</summary>
    <Fact>
    Public Sub CountdownRunsTimedActionsMovesAndLosesAtZero()
        Dim room As localRoomObject = NewRoom(12)
        ' The room template refers to the lose action by its GUID.
        room.RoomTemplate.LoseAction = AddAction(room, "Lost", "SetVariable(lost;1)").rhGUID
        Dim rh As roomHint = AddAction(room, "Half", "IncreaseVariable(hits;1)")
        ' The timed trigger is 0 with 30 seconds: the action has not run after 29 ticks and has
        ' run once by tick 31.
        rh.TriggerType = RoomHintTriggerTypes.Timed
        rh.TimedTrigger = 0
        rh.TimedTriggerSeconds = 30
        Dim server As formServer = NewServer(room)
        File.AppendAllLines(FileUtils.GetRoomResource(constants.afterManualTimerManipulationScript, Nothing), {"IncreaseVariable(changed;1)"})
        server.startRoomGame()

        Tick(server, 29)
        Assert.False(server.variables.ContainsKey("hits"))
        Tick(server, 2)
        Assert.Equal(1, server.variables("hits"))
        ' 60 seconds minus 31 ticks leaves 29, and the game master adding one minute makes 89. The
        ' after-manual-timer script then sets changed.
        server.gmTimer(ersMessageTypes.umtIncreaseRemainingTimeMinutes, "1")
        Assert.Equal(89, server.RemainingSeconds)
        Assert.Equal(1, server.variables("changed"))
        ' 88 more ticks leave one second, so the room is still active. The next tick reaches zero,
        ' runs the lose action and records a lost session.
        Tick(server, 88)
        Assert.True(server.roomActive)
        server.secondTick()
        Assert.False(server.roomActive)
        Assert.Equal(1, server.variables("lost"))
        Assert.Equal(sessionRoomResult.Lose, server.activeKpiRecord.roomResult)
    End Sub

    <Fact>
    Public Sub StrikeThroughCluesStrikesEarlierCluesOfTheCategory()
        Dim room As localRoomObject = NewRoom(15)
        ' These two actions have empty scripts; only the third one runs StrikeThroughClues.
        Dim first As roomHint = AddAction(room, "1 find key")
        Dim other As roomHint = AddAction(room, "1 other puzzle")
        Dim second As roomHint = AddAction(room, "2 open safe", "StrikeThroughClues")
        For Each c As roomHint In {first, other, second}
            c.TriggerType = RoomHintTriggerTypes.Manual
            c.StrikeThroughClues = True
            ' Two clues share the Safe category, and the third is in Other.
            c.Category = If(c Is other, "Other", "Safe")
        Next
        Dim server As formServer = NewServer(room)

        ' Running the second Safe clue strikes it and the earlier Safe clue, but not the Other
        ' clue. The clue list order is then the Other clue, followed by the two struck ones.
        server.runScript(second.rhGUID)
        Assert.Equal({first.rhGUID, second.rhGUID}, server.ClueStrikeThroughGUIDs.ToArray)
        Assert.Equal({other.rhGUID, first.rhGUID, second.rhGUID}, server.clueList.Select(Function(x) x.rhGUID))
    End Sub

    ''' <summary>Scripts keep and compare variables, honour trigger conditions; a stopped timed script does not run.</summary>
    <Fact>
    Public Sub ScriptRunnerKeepsVariablesComparesThemAndHonoursTriggerConditions()
        Dim room As localRoomObject = NewRoom(16)
        Dim guarded As roomHint = AddAction(room, "Guarded", "SetVariable(guarded;yes)")
        guarded.TriggerConditions.Add(New TriggerCondition With {.variable = "a", .condition = varComparisons.HigherThan, .myValue = "10"})
        Dim bigger As roomHint = AddAction(room, "Bigger", "SetVariable(result;bigger)")
        Dim text As roomHint = AddAction(room, "Text", "IncreaseVariable(differs;1)")
        Dim stopped As roomHint = AddAction(room, "Stopped", "SetVariable(stopped;1)")
        Dim later As roomHint = AddAction(room, "Later", "SetVariable(later;1)")
        ' a = 2 + 7 - 4 = 5, so a > 4 runs Bigger and the guard a > 10 blocks Guarded. a <> Open
        ' and word <> 3 are both true, so Text runs twice and differs reaches 2.
        Dim main As roomHint = AddAction(room, "Main", "SetVariable(a;2)", "IncreaseVariable(a;7)", "DecreaseVariable(a;4)",
                                      $"CompareVariable(a;>;4;""{bigger.rhGUID}"";"""")", $"RunScript(""{guarded.rhGUID}"")",
                                      "SetVariable(word;Open)", $"CompareVariable(a;<>;Open;""{text.rhGUID}"";"""")", $"CompareVariable(word;<>;3;""{text.rhGUID}"";"""")",
                                      $"RunTimedScript(""t1""; ""{stopped.rhGUID}""; 1)", $"RunScriptAfterSeconds(""t2""; ""{later.rhGUID}""; 1)", "StopTimedScript(""t1"")")
        Dim server As formServer = NewServer(room)

        server.runScript(main.rhGUID)
        Assert.Equal(5, server.variables("a"))
        Assert.Equal("bigger", server.variables("result"))
        Assert.Equal(2, server.variables("differs"))
        Assert.False(server.variables.ContainsKey("guarded"))
        ' With a raised to 11, the condition holds and Guarded runs when called directly.
        server.variables("a") = 11
        server.runScript(guarded.rhGUID)
        Assert.Equal("yes", server.variables("guarded"))
        ' Later runs about a second after Main. The extra half-second wait gives Stopped time to
        ' run had t1 not been stopped.
        Assert.True(PumpUntil(Function() server.variables.ContainsKey("later"), 3))
        PumpUntil(Function() False, 0.5)
        Assert.False(server.variables.ContainsKey("stopped"))
    End Sub

    <Fact>
    Public Sub GameIsASessionInTheStatistics()
        Dim room As localRoomObject = NewRoom(18)
        ' One action records the script count and the score in slot 1 of the session stats, then
        ' wins the room.
        Dim clue As roomHint = AddAction(room, "Clue one", "SaveScriptCountToSessionStats", "SetVariable(score;7)", "SaveVariableToSessionStats(score;1)", "WinRoom")
        Dim server As formServer = NewServer(room)

        server.startRoomGame()
        server.runScript(clue.rhGUID)
        kpiSingleton.reloadKpiFile()

        ' After the reload, the last session record is the game just won.
        Dim r As sessionRecord = kpiSingleton.Current.sessionRecordItems.Last
        Assert.Equal(room.GUID, r.roomGUID)
        Assert.Equal(sessionRoomResult.Win, r.roomResult)
        ' Slot 1 of SaveVariableToSessionStats lands in customValue1.
        Assert.Equal("7", utils.getStringFromObject(r.customValue1))
        ' SaveScriptCountToSessionStats adds the action's name with a count of 1.
        Assert.Contains(r.additionalSessionValues, Function(v) v.Name = "Clue one" And v.Value = 1)
        Assert.True(kpiSingleton.Current.getKpiCollection()(1).totalValue >= 1)
    End Sub

    <Fact>
    Public Sub InterruptedGameResumesFromItsSnapshot()
        Dim room As localRoomObject = NewRoom(19)
        ' Snapshots are taken every 5 seconds, so after 7 ticks the last one is from second 5,
        ' when keys was already 3.
        room.RoomSnapshotIntervalSeconds = 5
        Dim server As formServer = NewServer(room)
        File.AppendAllLines(FileUtils.GetRoomResource(constants.afterLoadSnapshotScript, Nothing), {"SetVariable(resumed;1)"})
        server.startRoomGame()
        server.variables("keys") = 3
        Tick(server, 7)

        Assert.True(roomSessionSnapshot.CheckForSnapshot.SnapShotDetected)
        ' A second server resumes from the snapshot: active, at 5 elapsed seconds, with the saved
        ' variables, the after-load script's variable and the same statistics record.
        Dim resumed As New formServer(False)
        resumed.loadSnapshot()
        Assert.True(resumed.roomActive)
        Assert.Equal(5, resumed.SecondsElapsed)
        Assert.Equal(3, resumed.variables("keys"))
        Assert.Equal(1, resumed.variables("resumed"))
        Assert.Equal(server.activeKpiRecord.ID, resumed.activeKpiRecord.ID)
    End Sub

    <Fact>
    Public Sub UnlicensedSlotEndsAfterFifteenMinutes()
        Dim server As formServer = NewServer(NewRoom(20))

        Assert.True(server.isDemo)
        ' demoMinuteTick returns False for the first 14 minutes and True on the 15th, when the
        ' demo session ends.
        For i As Integer = 1 To 14
            Assert.False(server.demoMinuteTick())
        Next
        Assert.True(server.demoMinuteTick())
    End Sub

    <Fact>
    Public Sub ApiAndExternalControllerRunActions()
        Dim room As localRoomObject = NewRoom(21)
        Dim rh As roomHint = AddAction(room, "Remote", "IncreaseVariable(remote;1)")
        room.EnableAPI = True
        ' Free ports are taken for the HTTP API and the controller link; the API port is stored as
        ' a string.
        room.APIPort = CStr(FreePort())
        room.ExternalControllerPort = FreePort()
        Dim controllerPort As Integer = FreePort()
        ' Controller 1 listens for the test to connect. Controller 2 connects out to the test's
        ' listener, which is bound to port 0 so the system picks a free port.
        room.ExternalControllers.Add(New externalController With {.ID = 1, .ExternalControllerConnectionType = ExternalControllerConnectionType.TCPServer, .ExternalControllerConnectionPort = controllerPort})
        Dim device As New TcpListener(IPAddress.Loopback, 0)
        device.Start()
        room.ExternalControllers.Add(New externalController With {.ID = 2, .ExternalControllerConnectionType = ExternalControllerConnectionType.TCPClient, .ServerIP = "127.0.0.1", .ExternalControllerConnectionPort = CType(device.LocalEndpoint, IPEndPoint).Port})
        Dim server As formServer = NewServer(room)
        server.startRoom()
        ' Accepts controller 2's outgoing connection from the running server.
        Dim deviceLink As Task(Of TcpClient) = device.AcceptTcpClientAsync()

        ' The requests are an icon request, an action GUID in braces that matches no action, and
        ' the real GUID. Each request must get an answer, and only the last one runs Remote.
        For Each a As String In {"favicon.ico", "ersapi/runaction?roomID=21&action=" & Guid.NewGuid.ToString("B"), "ersapi/runaction?roomID=21&action=" & rh.rhGUID}
            Dim request As Task(Of String) = Task.Run(Function() New WebClient().DownloadString($"http://localhost:{room.APIPort}/{a}"))
            Assert.True(PumpUntil(Function() request.IsCompleted))
        Next
        PumpUntil(Function() server.variables.ContainsKey("remote"))
        Assert.Equal(1, server.variables("remote"))

        ' The GUID sent over TCP to controller 1 runs the same action again, so remote becomes 2.
        Assert.True(New simpleTcpConnectorClient("127.0.0.1", controllerPort).sendExternalControllerCommand(rh.rhGUID))
        Assert.True(PumpUntil(Function() CInt(server.variables("remote")) = 2))

        ' Sends open to controller 2, which the test receives on its accepted connection.
        server.runCommand(New ersCommand("21", "BroadcastExternalControllerCommand(2; open)", room.GUID), "")
        Dim buffer(99) As Byte
        Assert.True(deviceLink.Wait(5000))
        ' The receive timeout keeps Read from blocking for ever. The bytes are decoded as UTF-16
        ' with Encoding.Unicode, and StartsWith allows for anything sent after the command.
        deviceLink.Result.ReceiveTimeout = 5000
        Assert.StartsWith("open", Text.Encoding.Unicode.GetString(buffer, 0, deviceLink.Result.GetStream().Read(buffer, 0, 100)))
        device.Stop()
    End Sub

    ''' <summary>A home-automation sensor runs its action; switch commands reach the controller's node.</summary>
    <Fact>
    Public Sub HomeAutomationSensorRunsItsActionAndSwitchesReachTheNode()
        Dim room As localRoomObject = NewRoom(23)
        Dim rh As roomHint = AddAction(room, "Door sensor", "IncreaseVariable(opened;1)")
        rh.TriggerType = RoomHintTriggerTypes.HomeAutomation
        ' The action listens to node 5 with HaAfterOpen; the node then reports 0 and after that
        ' 255.
        rh.HomeAutomationTrigger = "5"
        rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterOpen
        Dim lightsOn As roomHint = AddAction(room, "Lights on", "HaSetSwitch(""7""; True)")
        Dim toggle As roomHint = AddAction(room, "Toggle", "HaToggleSwitch(""7"")")
        room.EnableHAM = True
        Dim server As formServer = NewServer(room)
        server.startRoom()

        ' Active is switched on only for the notifications and reset in Finally, so a failure
        ' cannot leave it on for other tests.
        hamSingleton.Active = True
        Try
            hamSingleton.doHamNotify(New ZWaveLib.NodeUpdatedEventArgs With {.NodeId = 5, .Event = New ZWaveLib.NodeEvent With {.Value = 0}})
            hamSingleton.doHamNotify(New ZWaveLib.NodeUpdatedEventArgs With {.NodeId = 5, .Event = New ZWaveLib.NodeEvent With {.Value = 255}})
        Finally
            hamSingleton.Active = False
        End Try
        ' The server processes what it received before the variable is checked.
        server.processReceived()
        Assert.Equal(1, server.variables("opened"))

        Using dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            ' Opening the manager shows a dialog, which is answered Yes; the lamp is then added to
            ' the controller as node 7.
            Assert.True(hamSingleton.OpenManager())
            Dim lamp As New ZWaveLib.ZWaveNode With {.Id = 7}
            hamSingleton.Current.controller.Nodes.Add(lamp)
            server.runScript(lightsOn.rhGUID)
            ' HaSetSwitch turns node 7 on, and HaToggleSwitch then flips it off.
            Assert.True(lamp.SwitchOn)
            server.runScript(toggle.rhGUID)
            Assert.False(lamp.SwitchOn)
            hamSingleton.CloseManager()
        End Using
    End Sub

    <Fact>
    Public Sub ScriptLinesParseIntoCommands()
        Dim g As Guid = Guid.NewGuid
        ' Semicolons inside quotes do not split arguments. The value is the text between the
        ' parentheses with the quotes kept, and the trailing // comment is dropped.
        Dim c As New ersCommand("1", "SetMessage(""Hi; there""; red) // shown to players", g)
        Assert.Equal(ersMessageTypes.umtSetMessage, c.MessageType)
        Assert.Equal("""Hi; there""; red", c.Value)
        ' The :autogen: prefix and a // comment with no space before it are stripped, and here the
        ' quotes are gone from the value, leaving t; x;5.
        c = New ersCommand("1", ":autogen:RunTimedScript(""t""; ""x"";5)//no space", g)
        Assert.Equal(ersMessageTypes.umtRunTimedScript, c.MessageType)
        Assert.Equal("t; x;5", c.Value)
        ' An unknown command, a commented-out line and a line with its parentheses in the wrong
        ' order all parse as umtUnknown.
        Assert.Equal(ersMessageTypes.umtUnknown, New ersCommand("1", "OpenDoor(1)", g).MessageType)
        Assert.Equal(ersMessageTypes.umtUnknown, New ersCommand("1", "// SetMessage(x)", g).MessageType)
        Assert.Equal(ersMessageTypes.umtUnknown, New ersCommand("1", "WinRoom) (", g).MessageType)
    End Sub

    ''' <summary>An action on a timed schedule runs when the PC clock reaches its time, once.</summary>
    <Fact>
    Public Sub ScheduledActionRunsAtItsTime()
        Dim room As localRoomObject = NewRoom(22)
        Dim rh As roomHint = AddAction(room, "Bell", "IncreaseVariable(rung;1)")
        ' The action is due two seconds ahead, and the schedule's date and time both come from
        ' that moment.
        Dim due As Date = Now.AddSeconds(2)
        rh.TriggerType = RoomHintTriggerTypes.TimedSchedule
        rh.TimedTriggerSchedule = New TimedSchedule With {.StartDate = due, .StartTime = due}
        Dim server As formServer = NewServer(room)

        ' secondTick is called on each PumpUntil pass until one second past due; rung must be 1,
        ' not one count per call after the due time.
        PumpUntil(Function()
                      server.secondTick()
                      Return Now > due.AddSeconds(1)
                  End Function)
        Assert.Equal(1, server.variables("rung"))
    End Sub

    ''' <summary>An e-mail goes to the general settings' SMTP server, an API call to its address.</summary>
    <Fact>
    Public Sub EmailAndApiCallLeaveTheServer()
        Dim room As localRoomObject = NewRoom(23)
        ' Port 0 gives the SMTP listener a free port, which the general settings then point to.
        Dim smtp As New TcpListener(IPAddress.Loopback, 0)
        smtp.Start()
        generalSettingsSingleton.Current.SMTP_Host = "127.0.0.1"
        generalSettingsSingleton.Current.SMTP_Port = CType(smtp.LocalEndpoint, IPEndPoint).Port
        generalSettingsSingleton.Current.SMTP_FromAddress = "room@example.com"
        ' The mail conversation is answered in the background while the script runs.
        Dim mail As Task(Of String) = Task.Run(Function() ReceiveMail(smtp))
        Dim api As New HttpListener
        Dim apiPort As Integer = FreePort()
        api.Prefixes.Add($"http://127.0.0.1:{apiPort}/")
        api.Start()
        ' Waits for the single API call.
        Dim called As Task(Of HttpListenerContext) = api.GetContextAsync()
        ' [team] is replaced by Owls both in the mail body and in the called URL.
        Dim rh As roomHint = AddAction(room, "Report", "SetVariable(team;Owls)",
                                    "SendSMTPEmailOnServer(""gm@example.com""; ""Result""; ""Team [team] escaped""; """")",
                                    $"APICall(""http://127.0.0.1:{apiPort}/done?team=[team]"")")
        Dim server As formServer = NewServer(room)

        server.runScript(rh.rhGUID)
        Assert.True(PumpUntil(Function() mail.IsCompleted And called.IsCompleted))
        Assert.Contains("Team Owls escaped", mail.Result)
        Assert.Equal("/done?team=Owls", called.Result.Request.Url.PathAndQuery)
        ' Closing the response ends the API call.
        called.Result.Response.Close()
        api.Stop()

        ' A user name and password go out only over TLS.
        generalSettingsSingleton.Current.SMTP_Username = "gm"
        ' ReceiveMail stops at STARTTLS, so when a user name is set the transcript ends there.
        mail = Task.Run(Function() ReceiveMail(smtp))
        server.runScript(AddAction(room, "Secret", "SendSMTPEmailOnServer(""gm@example.com""; ""Result""; ""Won""; """")").rhGUID)
        Assert.True(PumpUntil(Function() mail.IsCompleted))
        ' The user name is cleared before the assertion, so the shared settings are restored even
        ' if the assertion fails.
        generalSettingsSingleton.Current.SMTP_Username = ""
        Assert.Contains("STARTTLS", mail.Result)
        smtp.Stop()
    End Sub

    ''' <summary>A missing serial controller's port is logged once, not many times a second.</summary>
    <Fact>
    Public Sub MissingSerialControllerIsLoggedWithoutFlooding()
        Dim room As localRoomObject = NewRoom(24)
        room.ExternalControllers.Add(New externalController With {.ID = 1, .ExternalControllerConnectionType = ExternalControllerConnectionType.Serial, .ExternalControllerConnectionPort = 77})
        localRoomSingleton.saveRoomConfig()
        Dim log As String = CStr(logUtils.getLogfilePath())
        ' Splitting on the message gives one part more than its occurrences, so the difference
        ' between two counts is the number of new reports.
        Dim reports = Function() If(File.Exists(log), File.ReadAllText(log), "").Split({"Serial port not found COM77"}, StringSplitOptions.None).Length
        Dim before As Integer = reports()
        externalSerialConnectorFactory.InitializeConnections()
        ' 1.5 seconds in which the missing port must be reported once more, not repeatedly.
        PumpUntil(Function() False, 1.5)
        Assert.Equal(before + 1, reports())
    End Sub

    ''' <summary>The server's Log button opens the log viewer on the program's log.</summary>
    <Fact>
    Public Sub LogButtonShowsTheLog()
        Dim server As formServer = NewServer(NewRoom(26))
        ' An unknown script name puts a Script not found line in the log.
        server.runScript("no-such-script")
        Raise(server.btnLog, "OnClick")
        ' The viewer is the shared log form, and Using closes it.
        Using viewer As formLogfile = logFormSingleton.Current
            Assert.True(viewer.Visible)
            Assert.Contains("Script not found: no-such-script", viewer.tbEditor2.Text)
        End Using
    End Sub

    ''' <summary>The language chosen in formGameStart is the game's language.</summary>
    <Fact>
    Public Sub GameStartDialogChoosesTheLanguage()
        Dim room As localRoomObject = NewRoom(27)
        ' Afrikaans is added to the room's languages with sort order 1.
        room.SupportedLanguages.Add(New roomLanguage With {.lang = languageUtils.findLanguageByString("Afrikaans"), .sortOrder = 1})
        Using server As formServer = NewServer(room), dialogs As New DialogCatcher
            ' When formGameStart opens, the catcher moves its grid to the last row and clicks
            ' start; the test expects that row to be Afrikaans.
            dialogs.Reply(Of formGameStart)(Sub(f)
                                                f.GridEX1.MoveLast()
                                                f.btnStartServer.PerformClick()
                                            End Sub)
            server.Show()
            server.introRoom()
            Assert.Equal("AFR", server.selectedLanguage.lang.ISO)
        End Using
    End Sub

    ''' <summary>An autostart game starts when a screen joins; formGameFinished's Finish resets it.</summary>
    <Fact>
    Public Sub GameFinishedDialogResetsTheRoom()
        Dim room As localRoomObject = NewRoom(28)
        ' With automatic start, the game begins once a client connects, not when the form is
        ' shown.
        room.AutomaticallyStartServerOnRun = True
        Using server As formServer = NewServer(room), dialogs As New DialogCatcher
            dialogs.Reply(Of formGameFinished)(Sub(f) f.btnStartServer.PerformClick())
            server.Show()
            Assert.False(server.roomActive)
            ' A client that ignores everything it receives is enough to start the game.
            Connect(Sub(c) Return)
            Assert.True(PumpUntil(Function() server.roomActive))
            server.variables("keys") = 2
            ' Winning opens formGameFinished, whose button the catcher clicks; that resets the
            ' room and clears its variables.
            server.winRoom()
            Assert.True(PumpUntil(Function() server.variables.Count = 0))
        End Using
    End Sub
End Class
