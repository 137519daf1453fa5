Imports System.Collections.Concurrent
Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The players' screen (formClient, roomClientInstance): live, fed by the program's own server
''' connection on 127.0.0.1, and as the editors' preview.
''' </summary>
Public Class ClientTests
    Private Shared ReadOnly fromClient As New ConcurrentQueue(Of ersCommand)
    Private Shared server As simpletcpConnectorServer
    Private Shared port As Integer
    Private Shared client As formClient

    ''' <summary>
    ''' Runs a with a client of a room on 127.0.0.1 started as the program starts it, and closes it
    ''' after. The first client starts while the server is away and connects once it is there.
    ''' </summary>
    Private Shared Sub withClient(a As Action)
        Dim startupType As StartupTypes = startupParametersSingleton.Current.StartupType
        client = Nothing
        Try
            If server Is Nothing Then
                UseNewRoom()
                port = FreePort()
                newSingleton(GetType(simpleTcpConnectorClient))
            End If
            startupParametersSingleton.Current.StartupType = StartupTypes.Client
            With localRoomSingleton.Current
                .ServerIPAddress = "127.0.0.1"
                .ServerBroadcastPort = port
                .ConnectionType = ConnectionTypes.TCP
                .clientMouseCursorHidden = False
            End With
            ' mainConnector sends on a timer of the thread that made it: one of this test's own.
            newSingleton(GetType(mainConnector))
            newSingleton(GetType(clientFormSingleton))
            client = clientFormSingleton.Current
            client.Show()
            If server Is Nothing Then
                Dim serverAway As Date = Now.AddSeconds(1)
                PumpUntil(Function() Now > serverAway)
                server = New simpletcpConnectorServer(port)
                AddHandler server.OnReceive, Sub(s, e)
                                                 If e.Message.ToUpper.StartsWith("<?XML") Then fromClient.Enqueue(ersCommand.deserializeErsCommandFromString(e.Message))
                                             End Sub
            End If
            Assert.True(PumpUntil(Function() server.NumberOfClientsConnected > 0))
            a()
        Finally
            If client IsNot Nothing Then client.Close()
            newSingleton(GetType(mainConnector))
            startupParametersSingleton.Current.StartupType = startupType
        End Try
    End Sub

    Private Shared Sub newSingleton(t As Type)
        t.GetField("_Current", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    Private Shared Function send(type As ersMessageTypes, value As String) As ersCommand
        Dim c As New ersCommand("1", type, value, localRoomSingleton.Current.GUID)
        server.sendCommand(c)
        Return c
    End Function

    Private Shared Function shown(name As String) As Control
        Return client.Controls(name)
    End Function

    Private Shared Function ran(script As String) As Boolean
        Return fromClient.Any(Function(c) c.MessageType = ersMessageTypes.umtRunScript AndAlso c.Value = script)
    End Function

    ''' <summary>
    ''' Raises a control's event the way Windows Forms does, through its protected On* method.
    ''' </summary>
    Private Shared Sub fire(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub ClientTakesEachCommandOfItsRoomOnce()
        withClient(Sub()
            send(ersMessageTypes.umtTimerFormat, "HHMMSS")
            send(ersMessageTypes.umtInitialRemainingTimeMinutes, "10")
            server.sendCommand(send(ersMessageTypes.umtIncreaseRemainingTimeMinutes, "1"))
            server.sendCommand(New ersCommand("1", ersMessageTypes.umtIncreaseRemainingTimeMinutes, "5", Guid.NewGuid))
            send(ersMessageTypes.umtSetHeaderCaption, "taken")
            Assert.True(PumpUntil(Function() shown("lblHeader").Text = "taken"))
            Assert.Equal("00:11:00", shown("lblTimer").Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub ServerCommandsChangeWhatTheClientShows()
        withClient(Sub()
            File.WriteAllText(localRoomSingleton.Current.CurrentRoomPath & "intro.mp3", "")
            send(ersMessageTypes.umtTimerFormat, "MMSS")
            send(ersMessageTypes.umtInitialRemainingTimeMinutes, "1")
            send(ersMessageTypes.umtSetHeaderCaption, "Clues: [HintTokens]")
            send(ersMessageTypes.umtUpdateClientVariables, "HintTokens;3")
            send(ersMessageTypes.umtSetMessage, """Hello; you#there""; ""Red""")
            send(ersMessageTypes.umtSetMessageLocationSize, "C; 10%; 50%; 20%; MiddleCenter")
            ' The media player starts the timer from its own thread when the audio has ended; the server is told.
            send(ersMessageTypes.umtPlayAudioFileAndStartTimer, "intro.mp3; 100; False")
            Assert.True(PumpUntil(Function() shown("lblTimer").Text = "00:59"))
            Assert.True(PumpUntil(Function() fromClient.Any(Function(c) c.MessageType = ersMessageTypes.umtStartTimer)))

            Dim message As Control = shown("lblMessage")
            Assert.Equal("Clues: 3", shown("lblHeader").Text)
            Assert.Equal("Hello; you" & vbCrLf & "there", message.Text)
            Assert.Equal(Color.Red.ToArgb, message.ForeColor.ToArgb)
            Assert.InRange(message.Left, client.ClientSize.Width \ 4 - 1, client.ClientSize.Width \ 4 + 1)
            Assert.InRange(message.Width, client.ClientSize.Width \ 2 - 1, client.ClientSize.Width \ 2 + 1)

            Using pic As New Bitmap(4, 4), f As FileStream = File.Create(localRoomSingleton.Current.CurrentRoomPath & "pic.png")
                pic.Save(f, Imaging.ImageFormat.Png)
            End Using
            Dim image As Control = shown("pbImage")
            send(ersMessageTypes.umtSetImage, "pic.png; True")
            Assert.True(PumpUntil(Function() image.Visible AndAlso image.Width >= client.ClientSize.Width))
            send(ersMessageTypes.umtSetImage, "pic.png; False")
            Assert.True(PumpUntil(Function() image.Width < client.ClientSize.Width \ 2))

            File.WriteAllText(localRoomSingleton.Current.CurrentRoomPath & "bell.mp3", "")
            send(ersMessageTypes.umtPlayAudioFile, "bell.mp3; 100; True; 1")
            send(ersMessageTypes.umtSetAlertFile, "bell.mp3; 80")
            Dim sounds As Integer = mediaUtils.SingleSoundsPlaying.Count
            send(ersMessageTypes.umtAlert, "")
            Assert.True(PumpUntil(Function() shown("lblHeader").ForeColor.ToArgb = Color.Red.ToArgb))
            Assert.Equal(sounds + 1, mediaUtils.SingleSoundsPlaying.Count)
            Assert.True(PumpUntil(Function() shown("lblHeader").ForeColor.ToArgb = Color.White.ToArgb))
            ' The alert (two seconds in the stand-in) has not taken the looped music's channel.
            PumpUntil(Function() False, 1.5)
            Assert.True(mediaPlayers.GetMediaPlayer(1).mediaIsPlaying)
            mediaUtils.StopAllSounds()
        End Sub)
    End Sub

    <Fact>
    Public Sub ButtonPressSendsItsScriptToTheServer()
        withClient(Sub()
            send(ersMessageTypes.umtAddButton, "clue; Ask a clue; ; 10; 10; 200; 100; press-script")
            Dim button As Control = Nothing
            Assert.True(PumpUntil(Function()
                                    button = client.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Text = "Ask a clue")
                                    Return button IsNot Nothing
                                End Function))
            fire(button, "OnClick", EventArgs.Empty)
            Assert.True(PumpUntil(Function() ran("press-script")))
            send(ersMessageTypes.umtSetFontColor, "Yellow")
            Assert.True(PumpUntil(Function() button.ForeColor.ToArgb = Color.Yellow.ToArgb))
        End Sub)
    End Sub

    <Fact>
    Public Sub ClockAndVariablesFollowTheServer()
        withClient(Sub()
            Dim roomTime As Integer = localRoomSingleton.Current.RoomTemplate.RemainingMinutes * 60
            send(ersMessageTypes.umtTimerFormat, "HHMMSS")
            send(ersMessageTypes.umtLoopTimer, "")
            send(ersMessageTypes.umtJumpToTimer, "0.05")
            send(ersMessageTypes.umtStartTimer, "")
            ' three seconds, then round again from the room's time
            Assert.True(PumpUntil(Function() shown("lblTimer").Text = formatUtils.GetTime(roomTime - 1, "HHMMSS"), 8))
            send(ersMessageTypes.umtInitialRemainingTimeMinutes, "10")
            Assert.True(PumpUntil(Function() shown("lblTimer").Text = "00:09:59"))

            send(ersMessageTypes.umtSetHeaderCaption, "[a][b]")
            send(ersMessageTypes.umtUpdateClientVariables, "a;1")
            Assert.True(PumpUntil(Function() shown("lblHeader").Text = "1[b]"))
            send(ersMessageTypes.umtUpdateClientVariables, "b;2")
            Assert.True(PumpUntil(Function() shown("lblHeader").Text = "[a]2"))
        End Sub)
    End Sub

    <Fact>
    Public Sub TypedKeycodeRunsItsScriptOrTheNotFoundOne()
        withClient(Sub()
            send(ersMessageTypes.umtAddKeyCode, "4711; door-script")
            send(ersMessageTypes.umtSetKeyCodeNotFoundScript, "wrong-script")
            send(ersMessageTypes.umtSetHeaderCaption, "keys")
            Assert.True(PumpUntil(Function() shown("lblHeader").Text = "keys"))
            For Each ch As Char In "4711" & vbCr & "12" & vbCr
                fire(client, "OnKeyPress", New KeyPressEventArgs(ch))
            Next
            Assert.True(PumpUntil(Function() ran("door-script") AndAlso ran("wrong-script")))
        End Sub)
    End Sub

    <Fact>
    Public Sub PreviewHandsTheMovedLabelBack()
        Dim header As New localRoomLayoutLabelObject(labelTypes.lblHeader, 0, 0, 50, 10, 24, "", "MiddleCenter")
        Using preview As New formClient(radPreviewMode.ActionWizard) With {.SceneHeaderObject = header}
            preview.Show()
            Dim label As Control = preview.Controls.Find("lblHeader", True)(0)
            Dim scene As Size = label.Parent.ClientSize
            fire(label, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0))
            fire(label, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 20 + scene.Width \ 4, 5 + scene.Height \ 5, 0))
            fire(label, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 20 + scene.Width \ 4, 5 + scene.Height \ 5, 0))
            DirectCast(preview.Controls.Find("btnOK", True)(0), Button).PerformClick()

            Assert.InRange(header.LocationXp, 24.5, 25.5)
            Assert.InRange(header.LocationYp, 19.5, 20.5)
            Assert.InRange(header.SizeWidthp, 49.5, 50.5)
        End Using
    End Sub

    <Fact>
    Public Sub LocationsArePixelsPercentagesOrCentreOffsets()
        Dim area As New Size(800, 600)
        Assert.Equal(New Rectangle(10, 20, 30, 40), formClient.layoutRect(formClient.splitArguments("10; 20; 30; 40"), area))
        Assert.Equal(New Rectangle(200, 60, 400, 300), formClient.layoutRect(formClient.splitArguments("25%; 10%; 50%; 50%"), area))
        Assert.Equal(New Rectangle(400, 125, 200, 100), formClient.layoutRect(formClient.splitArguments("C+100; C-125; 200; 100"), area))
    End Sub

    <Fact>
    Public Sub TimerWithoutHoursShowsAllMinutes()
        Assert.Equal("60:00", formatUtils.GetTime(3600, "MMSS"))
    End Sub

    <Fact>
    Public Sub FontBoldAndItalicFollowTheirArgument()
        Dim lf As New labelFont(New Font("Times New Roman", 12, FontStyle.Bold Or FontStyle.Italic), False, Color.White, Color.Transparent)
        lf.rebuildFontBold(False)
        lf.rebuildFontItalic(False)
        Assert.False(lf.myFont.Bold OrElse lf.myFont.Italic)
    End Sub
End Class
