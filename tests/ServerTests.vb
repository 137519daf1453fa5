Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms

Public Class ServerTests
    Private Shared ReadOnly linkPort As Integer = FreePort()

    ''' <summary>
    ''' A fresh room in a new rooms folder, loaded the way the server loads its slot.
    ''' </summary>
    Private Shared Function newRoom(slot As Integer) As localRoomObject
        TestRooms.UseNewRoom(slot)
        startupParametersSingleton.Current.StartupType = StartupTypes.Server
        kpiSingleton.reloadKpiFile()
        Dim room As localRoomObject = localRoomSingleton.Current
        room.ServerBroadcastPort = linkPort
        room.ServerSendTimerInterval = 1
        room.RoomTemplate.RemainingMinutes = 1
        Return room
    End Function

    ''' <summary>
    ''' An action with a hand-written script.
    ''' </summary>
    Private Shared Function action(room As localRoomObject, name As String, ParamArray lines() As String) As roomHint
        Dim rh As New roomHint With {.Name = name, .TriggerType = RoomHintTriggerTypes.None, .AutoGenerateScriptCode = False}
        room.RoomTemplate.roomHints.Add(rh)
        File.WriteAllLines(FileUtils.GetRoomResource(rh.rhGUID, Nothing), lines)
        Return rh
    End Function

    Private Shared Function newServer(room As localRoomObject) As formServer
        localRoomSingleton.saveRoomConfig()
        room.RoomTemplate.rebuildScripts()
        Dim s As New formServer(False)
        s.resetRoom()
        Return s
    End Function

    <Fact>
    Public Sub ClientRunScriptRunsTheActionAndItsCommandsReachTheClient()
        Dim room As localRoomObject = newRoom(11)
        Dim rh As roomHint = action(room, "Door", "SetVariable(x;5)", "SetMessage(""Hi"")", "AlertServerOnly(""Door [x]"")")
        Dim server As formServer = newServer(room)
        server.startRoom()

        Dim got As New ConcurrentQueue(Of ersCommand)
        Dim client As New simpleTcpConnectorClient("127.0.0.1", linkPort)
        AddHandler client.OnReceive, Sub(s, e) got.Enqueue(ersCommand.deserializeErsCommandFromString(e.Message))
        Assert.True(client.tryConnect(True).isConnected)
        client.sendCommand(New ersCommand("11", ersMessageTypes.umtRunScript, rh.rhGUID, room.GUID))

        PumpUntil(Function() got.Any(Function(c) c.MessageType = ersMessageTypes.umtSetMessage And c.Value = """Hi""") And
                        got.Any(Function(c) c.MessageType = ersMessageTypes.umtUpdateClientVariables And c.Value = "x;5"))
        Assert.Equal(5, server.variables("x"))
        Assert.Equal("Door 5", server.AlertServerOnlyText)
        Assert.Contains(got, Function(c) c.MessageType = ersMessageTypes.umtUpdateClientVariables And c.Value = "x;5")
        Assert.Contains(got, Function(c) c.MessageType = ersMessageTypes.umtSetMessage And c.Value = """Hi""" And c.transferSequence > 0)
        Assert.DoesNotContain(got, Function(c) c.MessageType = ersMessageTypes.umtAlertServerOnly)
    End Sub

    <Fact>
    Public Sub CountdownReachingZeroLosesTheGame()
        Dim room As localRoomObject = newRoom(12)
        room.RoomTemplate.LoseAction = action(room, "Lost", "SetVariable(lost;1)").rhGUID
        Dim server As formServer = newServer(room)

        server.startRoomGame()
        For i As Integer = 1 To 59
            server.secondTick()
        Next
        Assert.True(server.roomActive)
        server.secondTick()

        Assert.False(server.roomActive)
        Assert.Equal(1, server.variables("lost"))
        Assert.Equal(sessionRoomResult.Lose, server.activeKpiRecord.roomResult)
    End Sub

    <Fact>
    Public Sub TimedActionFiresWhenTheTimerReachesItsTime()
        Dim room As localRoomObject = newRoom(13)
        Dim rh As roomHint = action(room, "Half", "IncreaseVariable(hits;1)")
        rh.TriggerType = RoomHintTriggerTypes.Timed
        rh.TimedTrigger = 0
        rh.TimedTriggerSeconds = 30
        Dim server As formServer = newServer(room)
        server.startRoomGame()

        For i As Integer = 1 To 29
            server.secondTick()
        Next
        Assert.False(server.variables.ContainsKey("hits"))
        server.secondTick()
        server.secondTick()
        Assert.Equal(1, server.variables("hits"))
    End Sub

    <Fact>
    Public Sub GameMasterTimeChangeMovesTheCountdownAndRunsAfterTimerManipulation()
        Dim room As localRoomObject = newRoom(14)
        Dim server As formServer = newServer(room)
        File.AppendAllLines(FileUtils.GetRoomResource(constants.afterManualTimerManipulationScript, Nothing), {"IncreaseVariable(changed;1)"})
        server.startRoomGame()

        server.gmTimer(ersMessageTypes.umtIncreaseRemainingTimeMinutes, "1")
        Assert.Equal(120, server.RemainingSeconds)
        Assert.Equal(1, server.variables("changed"))
    End Sub

    <Fact>
    Public Sub StrikeThroughCluesStrikesEarlierCluesOfTheCategory()
        Dim room As localRoomObject = newRoom(15)
        Dim first As roomHint = action(room, "1 find key")
        Dim other As roomHint = action(room, "1 other puzzle")
        Dim second As roomHint = action(room, "2 open safe", "StrikeThroughClues")
        For Each c As roomHint In {first, other, second}
            c.TriggerType = RoomHintTriggerTypes.Manual
            c.StrikeThroughClues = True
            c.Category = If(c Is other, "Other", "Safe")
        Next
        Dim server As formServer = newServer(room)

        server.runScript(second.rhGUID)
        Assert.Equal({first.rhGUID, second.rhGUID}, server.ClueStrikeThroughGUIDs.ToArray)
        Assert.Equal({other.rhGUID, first.rhGUID, second.rhGUID}, server.clueList.Select(Function(x) x.rhGUID))
    End Sub

    <Fact>
    Public Sub ScriptRunnerKeepsVariablesComparesThemAndHonoursTriggerConditions()
        Dim room As localRoomObject = newRoom(16)
        Dim guarded As roomHint = action(room, "Guarded", "SetVariable(guarded;yes)")
        guarded.TriggerConditions.Add(New TriggerCondition With {.variable = "a", .condition = varComparisons.HigherThan, .myValue = "10"})
        Dim bigger As roomHint = action(room, "Bigger", "SetVariable(result;bigger)")
        Dim main As roomHint = action(room, "Main", "SetVariable(a;2)", "IncreaseVariable(a;7)", "DecreaseVariable(a;4)",
                                      $"CompareVariable(a;>;4;""{bigger.rhGUID}"";"""")", $"RunScript(""{guarded.rhGUID}"")")
        Dim server As formServer = newServer(room)

        server.runScript(main.rhGUID)
        Assert.Equal(5, server.variables("a"))
        Assert.Equal("bigger", server.variables("result"))
        Assert.False(server.variables.ContainsKey("guarded"))
        server.variables("a") = 11
        server.runScript(guarded.rhGUID)
        Assert.Equal("yes", server.variables("guarded"))
    End Sub

    <Fact>
    Public Sub StoppedTimedScriptDoesNotRun()
        Dim room As localRoomObject = newRoom(17)
        Dim a As roomHint = action(room, "A", "SetVariable(a;1)")
        Dim b As roomHint = action(room, "B", "SetVariable(b;1)")
        Dim main As roomHint = action(room, "Main", $"RunTimedScript(""t1""; ""{a.rhGUID}""; 1)", $"RunScriptAfterSeconds(""t2""; ""{b.rhGUID}""; 1)", "StopTimedScript(""t1"")")
        Dim server As formServer = newServer(room)

        server.runScript(main.rhGUID)
        PumpUntil(Function() server.variables.ContainsKey("b"), 3)
        PumpUntil(Function() False, 0.5)
        Assert.Equal(1, server.variables("b"))
        Assert.False(server.variables.ContainsKey("a"))
    End Sub

    <Fact>
    Public Sub GameIsASessionInTheStatistics()
        Dim room As localRoomObject = newRoom(18)
        Dim clue As roomHint = action(room, "Clue one", "SaveScriptCountToSessionStats", "SetVariable(score;7)", "SaveVariableToSessionStats(score;1)", "WinRoom")
        Dim server As formServer = newServer(room)

        server.startRoomGame()
        server.runScript(clue.rhGUID)
        kpiSingleton.reloadKpiFile()

        Dim r As sessionRecord = kpiSingleton.Current.sessionRecordItems.Last
        Assert.Equal(room.GUID, r.roomGUID)
        Assert.Equal(sessionRoomResult.Win, r.roomResult)
        Assert.Equal("7", utils.getStringFromObject(r.customValue1))
        Assert.Contains(r.additionalSessionValues, Function(v) v.Name = "Clue one" And v.Value = 1)
        Assert.True(kpiSingleton.Current.getKpiCollection()(1).totalValue >= 1)
    End Sub

    <Fact>
    Public Sub InterruptedGameResumesFromItsSnapshot()
        Dim room As localRoomObject = newRoom(19)
        room.RoomSnapshotIntervalSeconds = 5
        Dim server As formServer = newServer(room)
        File.AppendAllLines(FileUtils.GetRoomResource(constants.afterLoadSnapshotScript, Nothing), {"SetVariable(resumed;1)"})
        server.startRoomGame()
        server.variables("keys") = 3
        For i As Integer = 1 To 7
            server.secondTick()
        Next

        Assert.True(roomSessionSnapshot.CheckForSnapshot.SnapShotDetected)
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
        Dim room As localRoomObject = newRoom(20)
        Assert.Equal(0, activation.activationCount)
        Dim server As formServer = newServer(room)

        Assert.True(server.isDemo)
        For i As Integer = 1 To 14
            Assert.False(server.demoMinuteTick())
        Next
        Assert.True(server.demoMinuteTick())
    End Sub

    ''' <summary>
    ''' Room setting "Autostart room timer on server start": the game starts as the server opens.
    ''' </summary>
    <Fact>
    Public Sub AutostartRoomStartsItsGameWithTheServer()
        Dim room As localRoomObject = newRoom(26)
        room.AutomaticallyStartServerOnRun = True
        Dim server As formServer = newServer(room)
        Raise(server, "formServer_Load")
        Assert.True(server.roomActive)
    End Sub

    <Fact>
    Public Sub ApiAndExternalControllerRunActions()
        Dim room As localRoomObject = newRoom(21)
        Dim rh As roomHint = action(room, "Remote", "IncreaseVariable(remote;1)")
        room.EnableAPI = True
        room.APIPort = CStr(FreePort())
        room.EnableExternalController = True
        room.ExternalControllerPort = FreePort()
        Dim controllerPort As Integer = FreePort()
        room.ExternalControllers.Add(New externalController With {.ID = 1, .ExternalControllerConnectionType = ExternalControllerConnectionType.TCPServer, .ExternalControllerConnectionPort = controllerPort})
        Dim server As formServer = newServer(room)
        server.startRoom()

        Dim url As String = $"http://localhost:{room.APIPort}/ersapi/runaction?roomID=21&action="
        For Each a As String In {Guid.NewGuid.ToString("B"), rh.rhGUID}
            Dim request As Task(Of String) = Task.Run(Function() New WebClient().DownloadString(url & a))
            PumpUntil(Function() request.IsCompleted)
            Assert.True(request.IsCompleted)
        Next
        PumpUntil(Function() server.variables.ContainsKey("remote"))
        Assert.Equal(1, server.variables("remote"))

        Dim controller As New simpleTcpConnectorClient("127.0.0.1", controllerPort)
        Assert.True(controller.sendExternalControllerCommand(rh.rhGUID))
        PumpUntil(Function() CInt(server.variables("remote")) = 2)
        Assert.Equal(2, server.variables("remote"))
    End Sub

    <Fact>
    Public Sub HomeAutomationSensorRunsItsAction()
        Dim room As localRoomObject = newRoom(23)
        Dim rh As roomHint = action(room, "Door sensor", "IncreaseVariable(opened;1)")
        rh.TriggerType = RoomHintTriggerTypes.HomeAutomation
        rh.HomeAutomationTrigger = "5"
        rh.HomeAutomationTriggerType = HaTriggerTypes.HaAfterOpen
        room.EnableHAM = True
        Dim server As formServer = newServer(room)
        server.startRoom()

        hamSingleton.Active = True
        Try
            hamSingleton.doHamNotify(New ZWaveLib.NodeUpdatedEventArgs With {.NodeId = 5, .Event = New ZWaveLib.NodeEvent With {.Value = 0}})
            hamSingleton.doHamNotify(New ZWaveLib.NodeUpdatedEventArgs With {.NodeId = 5, .Event = New ZWaveLib.NodeEvent With {.Value = 255}})
        Finally
            hamSingleton.Active = False
        End Try
        server.processReceived()
        Assert.Equal(1, server.variables("opened"))
    End Sub

    <Fact>
    Public Sub ScriptLinesParseIntoCommands()
        Dim g As Guid = Guid.NewGuid
        Dim c As New ersCommand("1", "SetMessage(""Hi; there""; red) // shown to players", g)
        Assert.Equal(ersMessageTypes.umtSetMessage, c.MessageType)
        Assert.Equal("""Hi; there""; red", c.Value)
        c = New ersCommand("1", ":autogen:RunTimedScript(""t""; ""x"";5)//no space", g)
        Assert.Equal(ersMessageTypes.umtRunTimedScript, c.MessageType)
        Assert.Equal("t; x;5", c.Value)
        c = New ersCommand("1", "APICall(""https://localhost/a?b=1"")", g)
        Assert.Equal("https://localhost/a?b=1", c.Value)
        Assert.Equal(ersMessageTypes.umtWinRoom, New ersCommand("1", "WinRoom", g).MessageType)
        Assert.Equal(ersMessageTypes.umtUnknown, New ersCommand("1", "OpenDoor(1)", g).MessageType)
        Assert.Equal(ersMessageTypes.umtUnknown, New ersCommand("1", "// SetMessage(x)", g).MessageType)
    End Sub

    <Fact>
    Public Sub CompareVariableOperandsAndOperators()
        Dim server As New formServer(False)
        server.variables("n") = 3
        server.variables("word") = "Open"
        Assert.True(server.compareVariables("n", "<", "4"))
        Assert.False(server.compareVariables("n", ">=", "4"))
        Assert.True(server.compareVariables("word", "=", "OPEN"))
        Assert.False(server.compareVariables("word", ">", "A"))
        Assert.True(server.compareVariables("!", "=", "0"))
        Assert.True(server.compareVariables("?", "<=", "1"))
        Assert.False(server.compareVariables("n", "=", "word"))
    End Sub

    <Fact>
    Public Sub ScheduleIsDueAtItsTimesOnly()
        Dim monday As New Date(2026, 12, 14)
        Dim once As New TimedSchedule With {.TimedScheduleType = TimedScheduleTypes.OneTime, .StartDate = monday, .StartTime = monday.AddHours(9)}
        Assert.True(once.isDue(monday.AddHours(9).AddMilliseconds(400)))
        Assert.False(once.isDue(monday.AddDays(1).AddHours(9)))

        Dim range As New TimedSchedule With {.TimedScheduleType = TimedScheduleTypes.DateRange, .StartDate = monday, .EndDate = monday.AddDays(7),
            .StartTime = monday.AddHours(10).AddMinutes(15), .EndTime = monday.AddHours(12).AddMinutes(30), .RepeatEveryHour = True, .DailyRecurrenceTue = False}
        Assert.True(range.isDue(monday.AddHours(11).AddMinutes(15)))
        Assert.False(range.isDue(monday.AddHours(11).AddMinutes(16)))
        Assert.False(range.isDue(monday.AddHours(13).AddMinutes(15)))
        Assert.False(range.isDue(monday.AddDays(1).AddHours(10).AddMinutes(15)))
        Assert.False(range.isDue(monday.AddDays(8).AddHours(10).AddMinutes(15)))
    End Sub
    ''' <summary>
    ''' Server-side actions reach this machine: an e-mail goes to the SMTP server of the general
    ''' settings, an API call to its address.
    ''' </summary>
    <Fact>
    Public Sub EmailAndApiCallLeaveTheServer()
        Dim room As localRoomObject = newRoom(23)
        Dim smtp As New TcpListener(IPAddress.Loopback, 0)
        smtp.Start()
        generalSettingsSingleton.Current.SMTP_Host = "127.0.0.1"
        generalSettingsSingleton.Current.SMTP_Port = CType(smtp.LocalEndpoint, IPEndPoint).Port
        generalSettingsSingleton.Current.SMTP_FromAddress = "room@example.com"
        Dim mail As Task(Of String) = Task.Run(Function()
                                                   Using c As TcpClient = smtp.AcceptTcpClient(), r As New StreamReader(c.GetStream), w As New StreamWriter(c.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                       Dim body As New Text.StringBuilder
                                                       w.WriteLine("220 test")
                                                       Dim line As String = r.ReadLine()
                                                       While line IsNot Nothing AndAlso Not line.StartsWith("QUIT")
                                                           If line = "DATA" Then
                                                               w.WriteLine("354 go on")
                                                               line = r.ReadLine()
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
                                               End Function)
        Dim api As New HttpListener
        Dim apiPort As Integer = FreePort()
        api.Prefixes.Add($"http://127.0.0.1:{apiPort}/")
        api.Start()
        Dim called As Task(Of HttpListenerContext) = api.GetContextAsync()
        Dim rh As roomHint = action(room, "Report", "SetVariable(team;Owls)",
                                    "SendSMTPEmailOnServer(""gm@example.com""; ""Result""; ""Team [team] escaped""; """")",
                                    $"APICall(""http://127.0.0.1:{apiPort}/done?team=[team]"")")
        Dim server As formServer = newServer(room)

        server.runScript(rh.rhGUID)
        PumpUntil(Function() mail.IsCompleted And called.IsCompleted)
        Assert.Contains("Team Owls escaped", mail.Result)
        Assert.Equal("/done?team=Owls", called.Result.Request.Url.PathAndQuery)
        called.Result.Response.Close()
        api.Stop()
        smtp.Stop()
    End Sub
    ''' <summary>
    ''' A serial controller whose port is not there is reported in the log, and tried again
    ''' later rather than many times a second.
    ''' </summary>
    <Fact>
    Public Sub MissingSerialControllerIsLoggedWithoutFlooding()
        Dim room As localRoomObject = newRoom(24)
        room.ExternalControllers.Add(New externalController With {.ID = 1, .ExternalControllerConnectionType = ExternalControllerConnectionType.Serial, .ExternalControllerConnectionPort = 77})
        localRoomSingleton.saveRoomConfig()
        Dim log As String = CStr(logUtils.getLogfilePath())
        Dim before As Integer = If(File.Exists(log), File.ReadAllText(log), "").Split({"Serial port not found COM77"}, StringSplitOptions.None).Length
        externalSerialConnectorFactory.InitializeConnections()
        PumpUntil(Function() False, 1.5)
        Assert.Equal(before + 1, File.ReadAllText(log).Split({"Serial port not found COM77"}, StringSplitOptions.None).Length)
    End Sub
    ''' <summary>
    ''' HaSetSwitch and HaToggleSwitch reach the node of the open home-automation controller.
    ''' </summary>
    <Fact>
    Public Sub SwitchCommandsReachTheControllerNode()
        Dim room As localRoomObject = newRoom(25)
        Dim lightsOn As roomHint = action(room, "Lights on", "HaSetSwitch(""7""; True)")
        Dim toggle As roomHint = action(room, "Toggle", "HaToggleSwitch(""7"")")
        Dim server As formServer = newServer(room)
        Using dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            Assert.True(hamSingleton.OpenManager())
            Dim lamp As New ZWaveLib.ZWaveNode With {.Id = 7}
            hamSingleton.Current.controller.Nodes.Add(lamp)
            server.runScript(lightsOn.rhGUID)
            Assert.True(lamp.SwitchOn)
            server.runScript(toggle.rhGUID)
            Assert.False(lamp.SwitchOn)
            hamSingleton.CloseManager()
        End Using
    End Sub
End Class
