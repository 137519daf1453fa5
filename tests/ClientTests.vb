Imports System.Collections.Concurrent
Imports System.Drawing
Imports System.Reflection

''' <summary>The players' screen (formClient): live on the program's own server link, and as preview.</summary>
Public Class ClientTests
    ''' <summary>
    ''' Commands that arrive at the server as XML are parsed and queued here by the server's receive
    ''' handler. Ran searches this queue. Nothing ever empties it, so commands from earlier tests in
    ''' the class stay in it for later ones.
    ''' </summary>
    Private Shared ReadOnly fromClient As New ConcurrentQueue(Of ersCommand)
    ''' <summary>
    ''' The server and its port are shared by every test in the class. They are made on the first
    ''' WithClient call and kept, so each later client connects to the same listener.
    ''' </summary>
    Private Shared server As simpletcpConnectorServer
    Private Shared port As Integer
    ''' <summary>
    ''' Holds the formClient of the running test. WithClient sets it from the rebuilt singleton, and
    ''' Shown reads it.
    ''' </summary>
    Private Shared client As formClient

    ''' <summary>Runs a with a client started as the program does (the first before the server), then closes it.</summary>
    Private Shared Sub WithClient(a As Action)
        ' The startup type is put back in Finally because the client form is built only while the
        ' type reads Client.
        Dim startupType As StartupTypes = startupParametersSingleton.Current.StartupType
        client = Nothing
        Try
            ' Only the first call makes a new room, picks a free port and clears the TCP client
            ' singleton. Later calls keep all three and reuse the kept server.
            If server Is Nothing Then
                UseNewRoom()
                port = FreePort()
                FreeSingleton(GetType(simpleTcpConnectorClient))
            End If
            startupParametersSingleton.Current.StartupType = StartupTypes.Client
            With localRoomSingleton.Current
                .ServerIPAddress = "127.0.0.1"
                .ServerBroadcastPort = port
                .ConnectionType = ConnectionTypes.TCP
                .clientMouseCursorHidden = False
            End With
            ' mainConnector sends on a timer of the thread that made it: one of this test's own.
            FreeSingleton(GetType(mainConnector))
            ' Clearing clientFormSingleton makes Current build a new formClient, which reads the
            ' room settings just set.
            FreeSingleton(GetType(clientFormSingleton))
            client = clientFormSingleton.Current
            client.Show()
            ' On the first run the client is shown before any server listens. PumpUntil with a
            ' condition that is never true just pumps messages for the given second. Only then is
            ' the server created and its handler attached.
            If server Is Nothing Then
                PumpUntil(Function() False, 1)
                server = New simpletcpConnectorServer(port)
                AddHandler server.OnReceive, Sub(s, e)
                                                 ' Only messages whose text begins with an XML
                                                 ' declaration, in any case, are turned into
                                                 ' commands. Anything else the client sends is
                                                 ' dropped.
                                                 If e.Message.ToUpper.StartsWith("<?XML") Then fromClient.Enqueue(ersCommand.deserializeErsCommandFromString(e.Message))
                                             End Sub
            End If
            ' Every test body runs only after the server counts at least one connected client.
            Assert.True(PumpUntil(Function() server.NumberOfClientsConnected > 0))
            a()
        Finally
            ' This cleanup runs even when an assertion fails. The next test then gets a new form
            ' and connector, while the server stays open.
            If client IsNot Nothing Then client.Close()
            FreeSingleton(GetType(mainConnector))
            startupParametersSingleton.Current.StartupType = startupType
        End Try
    End Sub

    ''' <summary>
    ''' Sets a class's private shared _Current field to Nothing through reflection, so the next read
    ''' of Current builds a new instance. It throws if the type has no such field.
    ''' </summary>
    Private Shared Sub FreeSingleton(t As Type)
        t.GetField("_Current", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Builds a command carrying the room's GUID, sends it through the server and returns it. A
    ''' caller can then send the very same command a second time.
    ''' </summary>
    Private Shared Function Send(type As ersMessageTypes, value As String) As ersCommand
        Dim c As New ersCommand("1", type, value, localRoomSingleton.Current.GUID)
        server.sendCommand(c)
        Return c
    End Function

    ''' <summary>
    ''' Looks only among the form's top-level controls and returns Nothing for a nested or unknown
    ''' name.
    ''' </summary>
    Private Shared Function Shown(name As String) As Control
        Return client.Controls(name)
    End Function

    ''' <summary>
    ''' True when any queued command is a run-script request whose value equals script exactly.
    ''' </summary>
    Private Shared Function Ran(script As String) As Boolean
        Return fromClient.Any(Function(c) c.MessageType = ersMessageTypes.umtRunScript AndAlso c.Value = script)
    End Function

    <Fact>
    Public Sub ServerCommandsChangeWhatTheClientShows()
        WithClient(Sub()
            File.WriteAllText(localRoomSingleton.Current.CurrentRoomPath & "intro.mp3", "")
            Send(ersMessageTypes.umtTimerFormat, "MMSS")
            Send(ersMessageTypes.umtInitialRemainingTimeMinutes, "61")
            ' The value holds two quoted arguments split by a semicolon: the text and a color
            ' name. The checks below expect the # in the text to become a line break, while the
            ' semicolon and pipe inside the quotes are kept.
            Send(ersMessageTypes.umtSetMessage, """Hello; team_1 | you#there""; ""Red""")
            Send(ersMessageTypes.umtSetMessageLocationSize, "C; 10%; 50%; 20%; MiddleCenter")
            ' The timer starts when the audio has ended, and the server is told.
            Send(ersMessageTypes.umtPlayAudioFileAndStartTimer, "intro.mp3; 100; False")
            ' The timer starts at 61 minutes, which is 3660 seconds. After one tick it holds 3659
            ' seconds, which MMSS shows as "60:59".
            Assert.True(PumpUntil(Function() Shown("lblTimer").Text = "60:59"))
            Assert.True(PumpUntil(Function() fromClient.Any(Function(c) c.MessageType = ersMessageTypes.umtStartTimer)))

            Dim message As Control = Shown("lblMessage")
            Assert.Equal("Hello; team_1 | you" & vbCrLf & "there", message.Text)
            Assert.Equal(Color.Red.ToArgb, message.ForeColor.ToArgb)
            ' A 50% width placed centrally leaves a quarter on each side. For an 800-pixel client
            ' area the expected Left is 200 and Width 400, with one pixel allowed for rounding.
            Assert.InRange(message.Left, client.ClientSize.Width \ 4 - 1, client.ClientSize.Width \ 4 + 1)
            Assert.InRange(message.Width, client.ClientSize.Width \ 2 - 1, client.ClientSize.Width \ 2 + 1)

            File.Copy(NewImage("pic.png"), localRoomSingleton.Current.CurrentRoomPath & "pic.png", True)
            Dim image As Control = Shown("pbImage")
            Send(ersMessageTypes.umtSetImage, "pic.png; True")
            ' After True the image must be visible and at least as wide as the client area. After
            ' False it must shrink below half that width.
            Assert.True(PumpUntil(Function() image.Visible AndAlso image.Width >= client.ClientSize.Width))
            Send(ersMessageTypes.umtSetImage, "pic.png; False")
            Assert.True(PumpUntil(Function() image.Width < client.ClientSize.Width \ 2))

            File.WriteAllText(localRoomSingleton.Current.CurrentRoomPath & "bell.mp3", "")
            ' The last argument, 1, is the channel that the later GetMediaPlayer(1) check reads.
            Send(ersMessageTypes.umtPlayAudioFile, "bell.mp3; 100; True; 1")
            Send(ersMessageTypes.umtSetAlertFile, "bell.mp3; 80")
            ' The count of single sounds is taken before the alert so that exactly one more is
            ' expected after it.
            Dim sounds As Integer = mediaUtils.SingleSoundsPlaying.Count
            Send(ersMessageTypes.umtAlert, "")
            ' The alert turns the header red and then back to white. Each color is waited for in
            ' turn.
            Assert.True(PumpUntil(Function() Shown("lblHeader").ForeColor.ToArgb = Color.Red.ToArgb))
            Assert.Equal(sounds + 1, mediaUtils.SingleSoundsPlaying.Count)
            Assert.True(PumpUntil(Function() Shown("lblHeader").ForeColor.ToArgb = Color.White.ToArgb))
            ' The alert (two seconds in the stand-in) has not taken the looped music's channel.
            PumpUntil(Function() False, 1.5)
            Assert.True(mediaPlayers.GetMediaPlayer(1).mediaIsPlaying)
            ' Stopping every sound keeps the looped music from running on into later tests.
            mediaUtils.StopAllSounds()
        End Sub)
    End Sub

    ''' <summary>A pressed button, a typed keycode and a wrong one send their scripts to the server.</summary>
    <Fact>
    Public Sub ButtonPressAndTypedKeycodeSendTheirScriptsToTheServer()
        WithClient(Sub()
            ' Code 4711 is bound to door-script, and any code that matches nothing sends
            ' wrong-script.
            Send(ersMessageTypes.umtAddKeyCode, "4711; door-script")
            Send(ersMessageTypes.umtSetKeyCodeNotFoundScript, "wrong-script")
            Send(ersMessageTypes.umtAddButton, "clue; Ask a clue; ; 10; 10; 200; 100; press-script")
            Dim button As Control = Nothing
            ' The lambda stores the match in button as a side effect, so after the wait it holds
            ' the control whose caption is the button's second argument.
            Assert.True(PumpUntil(Function()
                                    button = client.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Text = "Ask a clue")
                                    Return button IsNot Nothing
                                End Function))
            Raise(button, "OnClick")
            Assert.True(PumpUntil(Function() Ran("press-script")))
            Send(ersMessageTypes.umtSetFontColor, "Yellow")
            Assert.True(PumpUntil(Function() button.ForeColor.ToArgb = Color.Yellow.ToArgb))
            ' Each code is typed one character at a time and ended with a carriage return. "4711"
            ' matches the added keycode and "12" matches none, so both scripts are expected.
            For Each ch As Char In "4711" & vbCr & "12" & vbCr
                Raise(client, "OnKeyPress", New KeyPressEventArgs(ch))
            Next
            Assert.True(PumpUntil(Function() Ran("door-script") AndAlso Ran("wrong-script")))
        End Sub)
    End Sub

    <Fact>
    Public Sub ClockAndVariablesFollowTheServer()
        WithClient(Sub()
            Send(ersMessageTypes.umtTimerFormat, "HHMMSS")
            Send(ersMessageTypes.umtLoopTimer, "")
            ' 0.05 minutes is 3 seconds. Because looping is on, after those run out the clock
            ' restarts from the room's RemainingMinutes. The expected text is that time minus one
            ' second in HHMMSS, waited for up to eight seconds.
            Send(ersMessageTypes.umtJumpToTimer, "0.05")
            Send(ersMessageTypes.umtStartTimer, "")
            ' three seconds, then round again from the room's time
            Assert.True(PumpUntil(Function() Shown("lblTimer").Text = formatUtils.GetTime(localRoomSingleton.Current.RoomTemplate.RemainingMinutes * 60 - 1, "HHMMSS"), 8))
            ' a command sent twice counts once, another room's not at all
            Send(ersMessageTypes.umtInitialRemainingTimeMinutes, "10")
            ' Send has already sent this command once, and passing its result to sendCommand
            ' repeats it. The next command carries a foreign room GUID. Only one increase counts:
            ' 10 + 1 = 11 minutes, so after one tick the clock shows 00:10:59.
            server.sendCommand(Send(ersMessageTypes.umtIncreaseRemainingTimeMinutes, "1"))
            server.sendCommand(New ersCommand("1", ersMessageTypes.umtIncreaseRemainingTimeMinutes, "5", Guid.NewGuid))
            Assert.True(PumpUntil(Function() Shown("lblTimer").Text = "00:10:59"))

            ' The placeholders [a] and [b] are replaced by client variables. The second check
            ' expects [a] to show as written after b is set, so a value from an earlier update is
            ' not carried over.
            Send(ersMessageTypes.umtSetHeaderCaption, "[a][b]")
            Send(ersMessageTypes.umtUpdateClientVariables, "a;1")
            Assert.True(PumpUntil(Function() Shown("lblHeader").Text = "1[b]"))
            Send(ersMessageTypes.umtUpdateClientVariables, "b;2")
            Assert.True(PumpUntil(Function() Shown("lblHeader").Text = "[a]2"))
        End Sub)
    End Sub

    <Fact>
    Public Sub PreviewHandsTheMovedLabelBack()
        Dim header As New localRoomLayoutLabelObject(labelTypes.lblHeader, 0, 0, 50, 10, 24, "", "MiddleCenter")
        Using preview As New formClient(radPreviewMode.ActionWizard) With {.SceneHeaderObject = header}
            preview.Show()
            Dim label As Control = preview.Controls.Find("lblHeader", True)(0)
            Dim scene As Size = label.Parent.ClientSize
            ' The mouse is pressed at (20, 5) and moved by a quarter of the scene's width and a
            ' fifth of its height. On an 800 by 600 scene that is 200 and 120 pixels, stored as
            ' LocationXp near 25 and LocationYp near 20, with the width of 50 unchanged.
            Dim moved As New MouseEventArgs(MouseButtons.Left, 1, 20 + scene.Width \ 4, 5 + scene.Height \ 5, 0)
            Raise(label, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0))
            Raise(label, "OnMouseMove", moved)
            Raise(label, "OnMouseUp", moved)
            ' Clicking OK hands the dragged position back to the header object given to the form.
            DirectCast(preview.Controls.Find("btnOK", True)(0), Button).PerformClick()

            Assert.InRange(header.LocationXp, 24.5, 25.5)
            Assert.InRange(header.LocationYp, 19.5, 20.5)
            Assert.InRange(header.SizeWidthp, 49.5, 50.5)
        End Using
    End Sub

    <Fact>
    Public Sub FontBoldAndItalicFollowTheirArgumentAndKeepTheSize()
        ' The font starts bold and italic at 10.5 points. Rebuilding each style with False must
        ' drop it while keeping the size.
        Dim lf As New labelFont(New Font("Times New Roman", 10.5F, FontStyle.Bold Or FontStyle.Italic), False, Color.White, Color.Transparent)
        lf.rebuildFontBold(False)
        lf.rebuildFontItalic(False)
        Assert.False(lf.myFont.Bold OrElse lf.myFont.Italic)
        Assert.Equal(10.5F, lf.myFont.Size)
    End Sub
End Class
