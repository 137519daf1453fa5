Imports System.IO

''' <summary>
''' The players' screen, and the editors' preview of a scene (radPreviewMode).
''' Live, it fills the room's client screen, takes the room's commands from roomClientInstance on
''' the UI thread and shows them. Positions in commands are pixels of the room's Resolution (or of
''' the screen), percentages with %, or offsets from the centre with C; with keepAspectRatio the
''' Resizer scales them to the real screen. As a preview it shows the label objects it is given in
''' a window of the screen's shape; they are moved with the mouse and resized at their lower right
''' corner, and OK writes them back into the same objects.
''' </summary>
Public Class formClient
    Inherits Form

    Public Property SceneBackground As String = ""
    Public Property PreviewSceneImage As String = ""
    Public Property previewSceneVideo As String = ""
    Public Property doSceneFont As Boolean = False
    Public Property SceneFont As localRoomLayoutLabelObject
    Public Property SceneHeaderObject As localRoomLayoutLabelObject
    Public Property SceneTimerObject As localRoomLayoutLabelObject
    Public Property SceneMessageObject As localRoomLayoutLabelObject
    Public Property SceneVideoObject As localRoomLayoutLabelObject
    Public Property FollowUpSubtimerObject As localRoomLayoutLabelObject
    Public Property SceneImageObject As localRoomLayoutLabelObject
    Public keepAspectRatio As Boolean = False
    Public rs As New Resizer
    Private previewMode As radPreviewMode

    Private ci As New roomClientInstance
    Private design As Size
    Private lblHeader, lblTimer, lblSubtimer, lblMessage, lblTimeRemaining As Label
    Private pbImage As New PictureBox With {.Name = "pbImage", .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.Transparent, .Visible = False}
    Private imageRect As Rectangle
    Private pnlVideo As New Panel With {.Name = "pnlVideo", .BackColor = Color.Black, .Visible = False}
    Private videoPlayer As mediaPlayer
    Private fonts As New Dictionary(Of Label, labelFont)
    Private buttonFont As New labelFont(New Font(constants.defaultFont, 24), False, Color.White, Color.Transparent)
    Private buttons As New List(Of clientButton)
    Private keycodes As New List(Of clientKeycode)
    Private keyCodeNotFoundScript As String = ""
    Private typedKeys As String = ""
    Private clientVariables As New Dictionary(Of String, String)
    Private headerCaption As String = ""
    Private timeRemainingCaption As String = ""
    Private messageText As String = ""
    Private messageColor As Color = Color.Empty
    Private alertFile As String = constants.alertFileName
    Private alertVolume As Integer = 100
    Private remainingSeconds As Integer = 0
    Private initialSeconds As Integer = 0
    Private timerRunning As Boolean = False
    Private loopTimer As Boolean = False
    Private timerFormat As String = "HHMMSS"
    Private flickerCount As Integer = 0
    Private WithEvents tmrCommands As New Timer With {.Interval = 50}
    Private WithEvents tmrClock As New Timer With {.Interval = 1000}
    Private WithEvents tmrAlert As New Timer With {.Interval = 1000}
    Private WithEvents tmrFlicker As New Timer With {.Interval = 100}

    Private pnlScene As Panel
    Private previewObjects As New Dictionary(Of Label, localRoomLayoutLabelObject)
    Private mouseDownType As mouseDownTypes = mouseDownTypes.mdtNone
    Private mouseDownPoint As Point

    Public Sub New(mode As radPreviewMode)
        previewMode = mode
        BackColor = Color.Black
        BackgroundImageLayout = ImageLayout.Stretch
        KeyPreview = True
        Text = Application.ProductName
    End Sub

    ''' <summary>
    ''' Called from a media player's thread when a media file that starts the timer has ended; the
    ''' server, whose timer is the room's, is told too.
    ''' </summary>
    Public Sub startTimer()
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(AddressOf startTimer))
        Else
            timerRunning = True
            ci.easyCommand(ersMessageTypes.umtStartTimer, "", False)
        End If
    End Sub

    Private Sub formClient_Load(sender As Object, e As EventArgs) Handles Me.Load
        If previewMode <> radPreviewMode.None Then
            buildPreview()
            Return
        End If

        Dim room As localRoomObject = localRoomSingleton.Current
        Dim tp As localRoomTemplate = room.RoomTemplate
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        ' The whole of the screen the settings choose, not only its working area.
        Bounds = Screen.FromPoint(graphicsUtils.getScreenSizeTemplate(room.PreferredClientScreenNumber, screenLocations.sl1a, Me).p).Bounds
        keepAspectRatio = room.clientAspectRatio
        design = If(keepAspectRatio AndAlso room.Resolution.Width > 0 AndAlso room.Resolution.Height > 0, room.Resolution, ClientSize)
        rs.saveOriginalParentSize(design)
        If room.clientMouseCursorHidden Then System.Windows.Forms.Cursor.Hide()
        BackColor = ConvertStringToColor(tp.roomFont.BackColor, Color.Black)

        ' Front to back. A transparent label shows the form, not what lies behind it, so the
        ' large message label goes last and labels without text are hidden.
        lblHeader = addLabel(Me, "lblHeader", tp.headerLabel, tp.roomFont)
        lblTimer = addLabel(Me, "lblTimer", tp.timerLabel, tp.roomFont)
        lblSubtimer = addLabel(Me, "lblSubtimer", tp.subtimerLabel, tp.roomFont)
        lblTimeRemaining = addLabel(Me, "lblTimeRemaining", New localRoomLayoutLabelObject, tp.roomFont)
        Controls.Add(pbImage)
        Controls.Add(pnlVideo)
        imageRect = percentRect(tp.imageLabel)
        place(pbImage, imageRect)
        place(pnlVideo, percentRect(tp.videoLabel))
        lblMessage = addLabel(Me, "lblMessage", tp.messageLabel, tp.roomFont)
        buttonFont = makeFont(tp.buttonLabel, tp.roomFont)
        refreshCaptions()

        initialSeconds = tp.RemainingMinutes * 60
        remainingSeconds = initialSeconds
        timerFormat = tp.TimerFormat
        showTimer()
        ci.connect()
        tmrCommands.Start()
        tmrClock.Start()
    End Sub

    Private Sub formClient_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        tmrCommands.Stop()
        tmrClock.Stop()
        ci.disconnect()
    End Sub

#Region "Layout and fonts"

    ''' <summary>
    ''' Splits a command's value on ";" outside quotes, trims each argument and drops the quotes.
    ''' SetMessage keeps its quotes through ersCommand, so a message may hold a ";".
    ''' </summary>
    Private Shared Function splitArguments(value As String) As List(Of String)
        Dim result As New List(Of String)
        Dim part As String = ""
        Dim inQuotes As Boolean = False
        For Each ch As Char In If(value, "")
            If ch = """"c Then
                inQuotes = Not inQuotes
            ElseIf ch = constants.varSeparator AndAlso Not inQuotes Then
                result.Add(part.Trim)
                part = ""
            Else
                part &= ch
            End If
        Next
        result.Add(part.Trim)
        Return result
    End Function

    Private Shared Function arg(a As List(Of String), i As Integer, Optional defaultValue As String = "") As String
        If i < a.Count AndAlso a(i) <> "" Then Return a(i)
        Return defaultValue
    End Function

    Private Shared Function isTrue(s As String) As Boolean
        Return s.Trim.ToUpper = "TRUE"
    End Function

    ''' <summary>
    ''' Left, top, width and height (a(0) to a(3)) within area: pixels, % of the area, or for left
    ''' and top C with an offset, which centres the box and then moves it ("C-100", "C+100", "C").
    ''' </summary>
    Friend Shared Function layoutRect(a As List(Of String), area As Size) As Rectangle
        Dim w As Integer = measure(arg(a, 2), area.Width, 0)
        Dim h As Integer = measure(arg(a, 3), area.Height, 0)
        Return New Rectangle(measure(arg(a, 0), area.Width, w), measure(arg(a, 1), area.Height, h), w, h)
    End Function

    Private Shared Function measure(s As String, span As Integer, size As Integer) As Integer
        s = s.Trim.ToUpper.Replace(",", ".")
        If s.StartsWith("C") Then Return (span - size) \ 2 + CInt(Val(s.Substring(1).Replace(" ", "")))
        If s.EndsWith("%") Then Return CInt(span * Val(s.TrimEnd("%"c)) / 100)
        Return CInt(Val(s))
    End Function

    Private Function percentRect(o As localRoomLayoutLabelObject) As Rectangle
        Return layoutRect(New List(Of String) From {o.LocationXp & "%", o.LocationYp & "%", o.SizeWidthp & "%", o.SizeHeightp & "%"}, design)
    End Function

    ''' <summary>
    ''' Sets a control's bounds in design pixels; with keepAspectRatio the Resizer records them and
    ''' scales every recorded control to the real size of its parent.
    ''' </summary>
    Private Sub place(ctl As Control, r As Rectangle)
        ctl.Bounds = r
        If keepAspectRatio Then
            rs.updateControl(ctl, r.Location, r.Size)
            rs.ResizeAllControls(Me)
        End If
    End Sub

    ''' <summary>
    ''' The font of a label object, as localRoomTemplate.setLabelFont writes it: its own settings
    ''' when it overrides the base font, else the base font's, with its own size.
    ''' </summary>
    Private Shared Function makeFont(o As localRoomLayoutLabelObject, baseFont As localRoomLayoutLabelObject) As labelFont
        Dim f As localRoomLayoutLabelObject = If(o.OverrideDefaultSettings OrElse baseFont Is Nothing, o, baseFont)
        Dim lf As New labelFont With {.myShadow = f.dropShadow}
        lf.rebuildFont(f.FontFamily, Math.Max(1, o.FontSize), f.IsBold, f.IsItalic)
        lf.myForeColor = ConvertStringToColor(If(o.ForeColor <> "", o.ForeColor, f.ForeColor), Color.White)
        If o.OverrideDefaultSettings Then lf.myBackColor = ConvertStringToColor(o.BackColor, Color.Transparent)
        Return lf
    End Function

    ''' <summary>
    ''' A font from a Set*Font command: family; size; bold; italic; shadow; fore colour; back colour.
    ''' </summary>
    Private Shared Function fontFromArguments(a As List(Of String)) As labelFont
        Dim lf As New labelFont With {.myShadow = isTrue(arg(a, 4)), .myForeColor = ConvertStringToColor(arg(a, 5), Color.White), .myBackColor = ConvertStringToColor(arg(a, 6), Color.Transparent)}
        lf.rebuildFont(arg(a, 0, constants.defaultFont), CInt(Val(arg(a, 1, "24"))), isTrue(arg(a, 2)), isTrue(arg(a, 3)))
        Return lf
    End Function

    Private Function addLabel(parent As Control, name As String, o As localRoomLayoutLabelObject, baseFont As localRoomLayoutLabelObject) As Label
        Dim l As New Label With {.Name = name, .AutoSize = False, .UseMnemonic = False, .TextAlign = getAlignment(o.Alignment)}
        AddHandler l.Paint, AddressOf labelPaint
        parent.Controls.Add(l)
        fonts(l) = makeFont(o, baseFont)
        applyFont(l)
        place(l, percentRect(o))
        Return l
    End Function

    Private Sub applyFont(l As Label)
        Dim lf As labelFont = fonts(l)
        l.ForeColor = If(l Is lblMessage AndAlso Not messageColor.IsEmpty, messageColor, lf.myForeColor)
        l.BackColor = lf.myBackColor
        l.Font = If(keepAspectRatio, rs.updateOriginalFontSize(l, lf.myFont), lf.myFont)
        l.Invalidate()
    End Sub

    Private Sub labelPaint(sender As Object, e As PaintEventArgs)
        Dim l As Label = DirectCast(sender, Label)
        If fonts(l).myShadow Then labelShadow(e.Graphics, l)
        If previewMode <> radPreviewMode.None Then ControlPaint.DrawBorder(e.Graphics, l.ClientRectangle, l.ForeColor, ButtonBorderStyle.Dashed)
    End Sub

    Private Sub changeAllFonts(change As Action(Of labelFont))
        For Each lf As labelFont In fonts.Values.Concat({buttonFont})
            change(lf)
        Next
        For Each l As Label In fonts.Keys
            applyFont(l)
        Next
        For Each b As clientButton In buttons.Where(Function(x) x.lb IsNot Nothing)
            b.defaultForeColor = buttonFont.myForeColor
            b.lb.ForeColor = b.defaultForeColor
            b.lb.BackColor = buttonFont.myBackColor
            b.lb.Font = If(keepAspectRatio, rs.updateOriginalFontSize(b.lb, buttonFont.myFont), buttonFont.myFont)
        Next
    End Sub

    Private Sub setLabelFont(l As Label, a As List(Of String))
        fonts(l) = fontFromArguments(a)
        applyFont(l)
    End Sub

    Private Sub setLabelFontSize(l As Label, size As String)
        fonts(l).rebuildFontSize(CInt(Val(size)))
        applyFont(l)
    End Sub

    Private Sub setLabelLocationSize(l As Label, a As List(Of String))
        place(l, layoutRect(a, design))
        l.TextAlign = getAlignment(arg(a, 4, "TopCenter"))
    End Sub

    ''' <summary>
    ''' [name] in a text is the variable's value: on the players' screen and in the server's own texts.
    ''' </summary>
    Friend Shared Function withVariables(s As String, values As IDictionary) As String
        For Each kv As DictionaryEntry In values
            s = s.Replace(constants.varStart & CStr(kv.Key) & constants.varStop, utils.getStringFromObject(kv.Value))
        Next
        Return s
    End Function

    Private Sub refreshCaptions()
        lblHeader.Text = withVariables(headerCaption, clientVariables)
        lblTimeRemaining.Text = withVariables(timeRemainingCaption, clientVariables)
        lblMessage.Text = withVariables(messageText, clientVariables).Replace("#", vbCrLf)
        For Each l As Label In {lblHeader, lblSubtimer, lblTimeRemaining, lblMessage}
            l.Visible = l.Text <> ""
        Next
        For Each b As clientButton In buttons
            If b.lb IsNot Nothing Then b.lb.Text = withVariables(b.caption, clientVariables)
        Next
    End Sub

    Private Sub showTimer()
        lblTimer.Text = GetTime(remainingSeconds, timerFormat)
    End Sub

#End Region

#Region "Commands"

    Private Sub tmrCommands_Tick(sender As Object, e As EventArgs) Handles tmrCommands.Tick
        For Each c As ersCommand In ci.takeCommands()
            Try
                execute(c)
            Catch ex As Exception
                logUtils.Current.log(String.Format("Client could not run {0}({1}): {2}", c.MessageType, c.Value, ex.Message), False)
            End Try
        Next
        If pnlVideo.Visible AndAlso Not videoPlayer.mediaIsPlaying Then pnlVideo.Visible = False
    End Sub

    ''' <summary>
    ''' Shows one command; the server runs the commands that are not listed here.
    ''' </summary>
    Private Sub execute(c As ersCommand)
        Dim a As List(Of String) = splitArguments(c.Value)
        Dim v As String = a(0)
        Select Case c.MessageType
            Case ersMessageTypes.umtAlert
                PlayBackgroundSoundFileOnce(GetRoomResource(alertFile, Nothing) & ";" & alertVolume, startupParametersSingleton.Current.Mute, 0)
                For Each l As Label In fonts.Keys
                    l.ForeColor = Color.Red
                Next
                For Each b As clientButton In buttons
                    If b.lb IsNot Nothing Then b.lb.ForeColor = Color.Red
                Next
                tmrAlert.Stop()
                tmrAlert.Start()
            Case ersMessageTypes.umtSetMessage
                messageText = v
                messageColor = If(arg(a, 1) = "", Color.Empty, ConvertStringToColor(arg(a, 1), Color.White))
                refreshCaptions()
                applyFont(lblMessage)
            Case ersMessageTypes.umtClearMessage
                messageText = ""
                refreshCaptions()
            Case ersMessageTypes.umtClearAllObjects, ersMessageTypes.umtTimedClearAllObjects, ersMessageTypes.umtClearAllObjectsAfterSeconds
                afterSeconds(v, Sub()
                                    clearMessages()
                                    stopMedia()
                                End Sub)
            Case ersMessageTypes.umtClearMessages, ersMessageTypes.umtClearNonMediaObjects, ersMessageTypes.umtTimedClearNonMediaObjects, ersMessageTypes.umtClearNonMediaObjectsAfterSeconds
                afterSeconds(v, AddressOf clearMessages)
            Case ersMessageTypes.umtStopMediaObjects, ersMessageTypes.umtClearMediaObjects
                afterSeconds(v, AddressOf stopMedia)

            Case ersMessageTypes.umtInitialRemainingTimeMinutes
                initialSeconds = CInt(Val(v) * 60)
                remainingSeconds = initialSeconds
                loopTimer = False
            Case ersMessageTypes.umtStartTimer
                timerRunning = True
            Case ersMessageTypes.umtPauseTimer
                timerRunning = False
            Case ersMessageTypes.umtToggleTimer
                timerRunning = Not timerRunning
            Case ersMessageTypes.umtLoopTimer
                loopTimer = True
            Case ersMessageTypes.umtIncreaseRemainingTimeHours
                changeTimer(Val(v) * 3600)
            Case ersMessageTypes.umtDecreaseRemainingTimeHours
                changeTimer(-Val(v) * 3600)
            Case ersMessageTypes.umtIncreaseRemainingTimeMinutes
                changeTimer(Val(v) * 60)
            Case ersMessageTypes.umtDecreaseRemainingTimeMinutes
                changeTimer(-Val(v) * 60)
            Case ersMessageTypes.umtIncreaseRemainingTimeSeconds
                changeTimer(Val(v))
            Case ersMessageTypes.umtDecreaseRemainingTimeSeconds
                changeTimer(-Val(v))
            Case ersMessageTypes.umtJumpToTimer
                remainingSeconds = CInt(Val(v) * 60)
            Case ersMessageTypes.umtTimerVisible
                lblTimer.Visible = isTrue(v)
            Case ersMessageTypes.umtTimerFormat
                timerFormat = v

            Case ersMessageTypes.umtSetImage
                place(pbImage, If(isTrue(arg(a, 1)), New Rectangle(Point.Empty, design), imageRect))
                peviewImage(pbImage, GetRoomResource(v, Nothing))
                pbImage.Visible = pbImage.Image IsNot Nothing
            Case ersMessageTypes.umtFlickerImage
                flickerCount = CInt(Val(v)) * 2
                tmrFlicker.Start()
            Case ersMessageTypes.umtClearImage
                pbImage.Image = Nothing
                pbImage.Visible = False
            Case ersMessageTypes.umtSetImageLocationSize
                imageRect = layoutRect(a, design)
                place(pbImage, imageRect)

            Case ersMessageTypes.umtPlayAudioFile
                Dim sound As String = GetRoomResource(v, Nothing) & ";" & arg(a, 1, "100")
                If isTrue(arg(a, 2)) Then
                    PlayBackgroundSoundFileLoop(CInt(Val(arg(a, 3))), sound, startupParametersSingleton.Current.Mute)
                Else
                    PlayBackgroundSoundFileOnce(sound, startupParametersSingleton.Current.Mute, CInt(Val(arg(a, 3))))
                End If
            Case ersMessageTypes.umtPlayAudioFileAndStartTimer
                PlayBackgroundSoundFileOnce(GetRoomResource(v, Nothing) & ";" & arg(a, 1, "100"), startupParametersSingleton.Current.Mute, 0, True)
            Case ersMessageTypes.umtChangeAudioVolume
                If Val(arg(a, 1)) = 0 Then
                    mediaPlayers.ChangeAllVolumes(CInt(Val(v)))
                Else
                    mediaPlayers.GetMediaPlayer(CInt(Val(arg(a, 1)))).changeVolume(CInt(Val(v)))
                End If
            Case ersMessageTypes.umtStopAllAudio
                If Val(v) = 0 Then StopAllSounds() Else StopSound(CInt(Val(v)))
            Case ersMessageTypes.umtSetAlertFile
                alertFile = v
                alertVolume = CInt(Val(arg(a, 1, "100")))

            Case ersMessageTypes.umtPlayVideoFile, ersMessageTypes.umtPlayVideoFileAndStartTimer
                If videoPlayer Is Nothing Then videoPlayer = New mediaPlayer(0)
                videoPlayer.mp.VideoHostControlHandle = pnlVideo.Handle
                videoPlayer.Play(GetRoomResource(v, Nothing), isTrue(arg(a, 1)), 100, c.MessageType = ersMessageTypes.umtPlayVideoFileAndStartTimer)
                pnlVideo.Visible = videoPlayer.mediaIsPlaying
            Case ersMessageTypes.umtSetVideoFileTimer
                If videoPlayer IsNot Nothing Then videoPlayer.mp.Time = CLng(Val(v) * 1000)
            Case ersMessageTypes.umtOffsetVideoFileTimer
                If videoPlayer IsNot Nothing Then videoPlayer.mp.Time += CLng(Val(v) * 1000)
            Case ersMessageTypes.umtPauseVideoFile
                If videoPlayer IsNot Nothing Then videoPlayer.mp.Pause()
            Case ersMessageTypes.umtResumeVideoFile
                If videoPlayer IsNot Nothing AndAlso videoPlayer.mediaIsPlaying Then videoPlayer.mp.Play()
            Case ersMessageTypes.umtStopVideoFile
                stopVideo()
            Case ersMessageTypes.umtTimedStopVideoFile, ersMessageTypes.umtStopVideoFileAfterSeconds
                afterSeconds(v, AddressOf stopVideo)
            Case ersMessageTypes.umtSetVideoLocationSize
                place(pnlVideo, layoutRect(a, design))

            Case ersMessageTypes.umtSetScreenBackColor
                BackColor = ConvertStringToColor(v, Color.Black)
            Case ersMessageTypes.umtSetScreenBackgroundImage
                Dim f As String = GetRoomResource(v, Nothing)
                BackgroundImage = If(File.Exists(f), imageCopy(f), Nothing)
            Case ersMessageTypes.umtClearScreenBackgroundImage
                BackgroundImage = Nothing
            Case ersMessageTypes.umtSetClientScreenPower
                If isTrue(v) Then apiUtils.TurnOnLCD() Else apiUtils.TurnOffLCD()

            Case ersMessageTypes.umtSetFontFamily
                changeAllFonts(Sub(lf) lf.rebuildFontFamily(v))
            Case ersMessageTypes.umtSetFontBold
                changeAllFonts(Sub(lf) lf.rebuildFontBold(isTrue(v)))
            Case ersMessageTypes.umtSetFontItalic
                changeAllFonts(Sub(lf) lf.rebuildFontItalic(isTrue(v)))
            Case ersMessageTypes.umtSetFontShadow
                changeAllFonts(Sub(lf) lf.myShadow = isTrue(v))
            Case ersMessageTypes.umtSetFontColor
                changeAllFonts(Sub(lf)
                                   lf.myForeColor = ConvertStringToColor(v, Color.White)
                                   lf.myBackColor = ConvertStringToColor(arg(a, 1), Color.Transparent)
                               End Sub)
            Case ersMessageTypes.umtSetHeaderCaption
                headerCaption = v
                refreshCaptions()
            Case ersMessageTypes.umtSetTimeRemainingCaption
                timeRemainingCaption = v
                refreshCaptions()
            Case ersMessageTypes.umtSetHeaderFontSize
                setLabelFontSize(lblHeader, v)
            Case ersMessageTypes.umtSetTimerFontSize
                setLabelFontSize(lblTimer, v)
            Case ersMessageTypes.umtSetSubtimerFontSize
                setLabelFontSize(lblSubtimer, v)
            Case ersMessageTypes.umtSetMessageFontSize
                setLabelFontSize(lblMessage, v)
            Case ersMessageTypes.umtSetTimeRemainingFontSize
                setLabelFontSize(lblTimeRemaining, v)
            Case ersMessageTypes.umtSetHeaderFont
                setLabelFont(lblHeader, a)
            Case ersMessageTypes.umtSetTimerFont
                setLabelFont(lblTimer, a)
            Case ersMessageTypes.umtSetSubtimerFont
                setLabelFont(lblSubtimer, a)
            Case ersMessageTypes.umtSetMessageFont
                setLabelFont(lblMessage, a)
            Case ersMessageTypes.umtSetTimeRemainingFont
                setLabelFont(lblTimeRemaining, a)
            Case ersMessageTypes.umtSetHeaderLocationSize
                setLabelLocationSize(lblHeader, a)
            Case ersMessageTypes.umtSetTimerLocationSize
                setLabelLocationSize(lblTimer, a)
            Case ersMessageTypes.umtSetSubtimerLocationSize
                setLabelLocationSize(lblSubtimer, a)
            Case ersMessageTypes.umtSetMessageLocationSize
                setLabelLocationSize(lblMessage, a)
            Case ersMessageTypes.umtSetTimeRemainingLocationSize
                setLabelLocationSize(lblTimeRemaining, a)

            Case ersMessageTypes.umtAddButton
                removeButtons(v)
                Dim r As Rectangle = layoutRect(a.Skip(3).ToList, design)
                buttons.Add(New clientButton(ci, Me, buttonFont, v, arg(a, 1), arg(a, 2), r.Left, r.Top, r.Width, r.Height, arg(a, 7)))
                refreshCaptions()
            Case ersMessageTypes.umtRemoveButton
                removeButtons(v)
            Case ersMessageTypes.umtRemoveAllButtons
                removeButtons(Nothing)
            Case ersMessageTypes.umtSetButtonFont
                buttonFont = fontFromArguments(a)

            Case ersMessageTypes.umtAddKeyCode
                keycodes.Add(New clientKeycode(v, arg(a, 1)))
            Case ersMessageTypes.umtRemoveKeyCode
                keycodes.RemoveAll(Function(k) k.keycode = v)
            Case ersMessageTypes.umtRemoveAllKeyCodes
                keycodes.Clear()
            Case ersMessageTypes.umtSetKeyCodeNotFoundScript
                keyCodeNotFoundScript = v
            Case ersMessageTypes.umtClearKeyCodeNotFoundScript
                keyCodeNotFoundScript = ""

            Case ersMessageTypes.umtUpdateClientVariables
                ' name;value$name;value, all of the server's variables
                clientVariables.Clear()
                For Each pair As String In c.Value.Split(constants.varLineSeparator)
                    Dim nv() As String = pair.Split(constants.varSeparator)
                    If nv.Length = 2 Then clientVariables(nv(0).Trim) = nv(1).Trim
                Next
                refreshCaptions()
            Case ersMessageTypes.umtShellOnClient
                FileUtils.Shell(v & If(arg(a, 1) <> "", ";" & arg(a, 1), ""))
            Case ersMessageTypes.umtPrintDocumentOnClient
                PrintDocument(GetRoomResource(v, Nothing))
            Case ersMessageTypes.umtShutDownClientComputer
                Process.Start("shutdown.exe", "/s /t 0")
            Case ersMessageTypes.umtRestartClientComputer
                Process.Start("shutdown.exe", "/r /t 0")
        End Select
        showTimer()
    End Sub

    Private Sub changeTimer(seconds As Double)
        remainingSeconds = Math.Max(0, remainingSeconds + CInt(seconds))
    End Sub

    ''' <summary>
    ''' Runs action now, or after the given number of seconds.
    ''' </summary>
    Private Sub afterSeconds(seconds As String, action As Action)
        If Val(seconds) <= 0 Then
            action()
            Return
        End If
        Dim t As New Timer With {.Interval = CInt(Val(seconds) * 1000)}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               action()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' A bitmap copy of the file: mono draws a decoded JPEG behind a transparent label as black.
    ''' </summary>
    Private Shared Function imageCopy(f As String) As Image
        Return New Bitmap(OpenImageWithoutLocks(f))
    End Function

    Private Sub clearMessages()
        messageText = ""
        refreshCaptions()
        pbImage.Image = Nothing
        pbImage.Visible = False
    End Sub

    Private Sub stopMedia()
        StopAllSounds()
        stopVideo()
    End Sub

    Private Sub stopVideo()
        If videoPlayer IsNot Nothing Then videoPlayer.StopPlaying()
        pnlVideo.Visible = False
    End Sub

    ''' <summary>
    ''' Removes the buttons of that name, or all buttons for Nothing.
    ''' </summary>
    Private Sub removeButtons(name As String)
        For Each b As clientButton In buttons.Where(Function(x) name Is Nothing OrElse x.name = name).ToList
            b.Remove()
            buttons.Remove(b)
        Next
    End Sub

    Private Sub tmrClock_Tick(sender As Object, e As EventArgs) Handles tmrClock.Tick
        If timerRunning Then
            remainingSeconds -= 1
            If remainingSeconds <= 0 Then
                If loopTimer Then
                    remainingSeconds = initialSeconds
                Else
                    remainingSeconds = 0
                    timerRunning = False
                End If
            End If
            showTimer()
        End If
        If localRoomSingleton.Current.clientForceFocus AndAlso Not ContainsFocus Then Activate()
    End Sub

    Private Sub tmrAlert_Tick(sender As Object, e As EventArgs) Handles tmrAlert.Tick
        tmrAlert.Stop()
        For Each l As Label In fonts.Keys
            applyFont(l)
        Next
        For Each b As clientButton In buttons
            If b.lb IsNot Nothing Then b.lb.ForeColor = b.defaultForeColor
        Next
    End Sub

    Private Sub tmrFlicker_Tick(sender As Object, e As EventArgs) Handles tmrFlicker.Tick
        flickerCount -= 1
        pbImage.Visible = Not pbImage.Visible
        If flickerCount <= 0 Then
            tmrFlicker.Stop()
            pbImage.Visible = pbImage.Image IsNot Nothing
        End If
    End Sub

    ''' <summary>
    ''' Typed keys (a keypad or a barcode scanner) until Enter run the script of that keycode, or
    ''' the not-found script.
    ''' </summary>
    Private Sub formClient_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If previewMode <> radPreviewMode.None Then Return
        If e.KeyChar = ControlChars.Cr Then
            Dim kc As clientKeycode = keycodes.Find(Function(k) k.keycode = typedKeys)
            If kc IsNot Nothing Then
                ci.easyCommand(ersMessageTypes.umtRunScript, kc.scriptFile, False)
            ElseIf typedKeys <> "" AndAlso keyCodeNotFoundScript <> "" Then
                ci.easyCommand(ersMessageTypes.umtRunScript, keyCodeNotFoundScript, False)
            End If
            typedKeys = ""
        ElseIf Not Char.IsControl(e.KeyChar) Then
            typedKeys &= e.KeyChar
        End If
    End Sub

#End Region

#Region "Preview"

    ''' <summary>
    ''' The scene at the room's Resolution (or the screen's size), scaled into a window; the room
    ''' wizard gives no scene, so the room's font and game background stand in.
    ''' </summary>
    Private Sub buildPreview()
        Dim room As localRoomObject = localRoomSingleton.Current
        Dim tp As localRoomTemplate = room.RoomTemplate
        Dim baseFont As localRoomLayoutLabelObject = If(doSceneFont AndAlso SceneFont IsNot Nothing, SceneFont, tp.roomFont)
        design = If(room.Resolution.Width > 0 AndAlso room.Resolution.Height > 0, room.Resolution, Screen.PrimaryScreen.Bounds.Size)
        keepAspectRatio = True
        rs.saveOriginalParentSize(design)

        pnlScene = New Panel With {.Name = "pnlScene", .Dock = DockStyle.Fill, .BackgroundImageLayout = ImageLayout.Stretch,
            .BackColor = ConvertStringToColor(baseFont.BackColor, Color.Black)}
        Dim pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 32, .BackColor = SystemColors.Control}
        Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}
        AddHandler btnOK.Click, AddressOf previewOK
        pnlButtons.Controls.Add(btnOK)
        pnlButtons.Controls.Add(btnCancel)
        Controls.Add(pnlScene)
        Controls.Add(pnlButtons)
        AcceptButton = btnOK
        CancelButton = btnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim k As Double = Math.Min(wa.Width * 0.8 / design.Width, (wa.Height * 0.8 - pnlButtons.Height) / design.Height)
        ClientSize = New Size(CInt(design.Width * k), CInt(design.Height * k) + pnlButtons.Height)

        Dim background As String = resourcePath(If(SceneBackground <> "", SceneBackground, tp.GameBackgroundImageFile))
        If File.Exists(background) Then pnlScene.BackgroundImage = imageCopy(background)

        addPreviewLabel("lblHeader", "Header", SceneHeaderObject, baseFont)
        addPreviewLabel("lblTimer", GetTime(tp.RemainingMinutes * 60, tp.TimerFormat), SceneTimerObject, baseFont)
        addPreviewLabel("lblSubtimer", "Subtimer", FollowUpSubtimerObject, baseFont)
        addPreviewLabel("lblVideo", "Video " & Path.GetFileName(previewSceneVideo), SceneVideoObject, baseFont)
        Dim lblImage As Label = addPreviewLabel("lblImage", "Image", SceneImageObject, baseFont)
        Dim image As String = resourcePath(PreviewSceneImage)
        If lblImage IsNot Nothing AndAlso File.Exists(image) Then
            lblImage.BackgroundImage = imageCopy(image)
            lblImage.BackgroundImageLayout = ImageLayout.Zoom
        End If
        addPreviewLabel("lblMessage", "Message", SceneMessageObject, baseFont)
    End Sub

    Private Shared Function resourcePath(f As String) As String
        If f = "" OrElse File.Exists(f) Then Return f
        Return GetRoomResource(f, Nothing)
    End Function

    Private Function addPreviewLabel(name As String, caption As String, o As localRoomLayoutLabelObject, baseFont As localRoomLayoutLabelObject) As Label
        If o Is Nothing Then Return Nothing
        Dim l As Label = addLabel(pnlScene, name, o, baseFont)
        l.Text = caption
        AddHandler l.MouseDown, AddressOf previewMouseDown
        AddHandler l.MouseMove, AddressOf previewMouseMove
        AddHandler l.MouseUp, Sub() mouseDownType = mouseDownTypes.mdtNone
        previewObjects(l) = o
        Return l
    End Function

    Private Shared Function isResizeCorner(l As Label, p As Point) As Boolean
        Return p.X >= l.Width - 10 AndAlso p.Y >= l.Height - 10
    End Function

    Private Sub previewMouseDown(sender As Object, e As MouseEventArgs)
        Dim l As Label = DirectCast(sender, Label)
        mouseDownPoint = e.Location
        mouseDownType = If(isResizeCorner(l, e.Location), mouseDownTypes.mdtResize, mouseDownTypes.mdtMove)
        l.BringToFront()
    End Sub

    Private Sub previewMouseMove(sender As Object, e As MouseEventArgs)
        Dim l As Label = DirectCast(sender, Label)
        Select Case mouseDownType
            Case mouseDownTypes.mdtMove
                l.Location = l.Location + New Size(e.X - mouseDownPoint.X, e.Y - mouseDownPoint.Y)
            Case mouseDownTypes.mdtResize
                l.Size = New Size(Math.Max(10, e.X), Math.Max(10, e.Y))
            Case Else
                l.Cursor = If(isResizeCorner(l, e.Location), Cursors.SizeNWSE, Cursors.SizeAll)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the labels' places back into their objects, as percentages of the scene.
    ''' </summary>
    Private Sub previewOK(sender As Object, e As EventArgs)
        Dim s As Size = pnlScene.ClientSize
        For Each kv As KeyValuePair(Of Label, localRoomLayoutLabelObject) In previewObjects
            kv.Value.LocationXp = Math.Round(kv.Key.Left * 100 / s.Width, 2)
            kv.Value.LocationYp = Math.Round(kv.Key.Top * 100 / s.Height, 2)
            kv.Value.SizeWidthp = Math.Round(kv.Key.Width * 100 / s.Width, 2)
            kv.Value.SizeHeightp = Math.Round(kv.Key.Height * 100 / s.Height, 2)
        Next
    End Sub

#End Region
End Class
