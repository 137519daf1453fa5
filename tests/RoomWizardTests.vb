Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The room wizard (newRoomWizard4) and its action editor (formActionWizard2), driven through their
''' own controls and members.
''' </summary>
Public Class RoomWizardTests
    Implements IDisposable
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    Private Shared answering As Integer = 0

    Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Raises a control's event (OnClick, OnDoubleClick) as a click of the user does.
    ''' </summary>
    Private Shared Sub Fire(control As Object, onEvent As String)
        control.GetType().GetMethod(onEvent, Flags, Nothing, {GetType(EventArgs)}, Nothing).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the first modal T the program opens with reply, on a thread of its own; until that
    ''' T has closed, other modal windows (message boxes) are closed.
    ''' </summary>
    Private Shared Sub Answer(Of T As Form)(reply As Action(Of T))
        ' A later call ends the thread of an earlier one, so a test never answers another's windows.
        Dim mine As Integer = Threading.Interlocked.Increment(answering)
        Dim th As New Threading.Thread(Sub()
                                           Dim sw As Stopwatch = Stopwatch.StartNew()
                                           Dim closed As New HashSet(Of Form)
                                           Dim answered As Form = Nothing
                                           While sw.ElapsedMilliseconds < 20000 AndAlso (answered Is Nothing OrElse answered.Visible)
                                               Threading.Thread.Sleep(100)
                                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                                   If mine <> answering Then Exit While
                                                   If Not f.Modal OrElse closed.Contains(f) Then Continue For
                                                   closed.Add(f)
                                                   If TypeOf f Is T AndAlso answered Is Nothing Then
                                                       answered = f
                                                       f.BeginInvoke(Sub() reply(CType(f, T)))
                                                   Else
                                                       f.BeginInvoke(Sub() f.Close())
                                                   End If
                                               Next
                                           End While
                                       End Sub) With {.IsBackground = True}
        th.Start()
    End Sub

    ''' <summary>
    ''' After each test, no answering thread is left to close another test's windows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Interlocked.Increment(answering)
    End Sub

    ''' <summary>
    ''' A new room (in a folder of its own) with a font this computer has, and a wizard loaded on it.
    ''' </summary>
    Private Shared Function NewWizard() As newRoomWizard4
        TestRooms.UseNewRoom()
        localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily = "DejaVu Sans"
        Dim w As New newRoomWizard4()
        Run(w, "resetWizard")
        Return w
    End Function

    Private Shared Function NewImage(name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "brisazo-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Using b As New Bitmap(4, 4)
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub ClearButtonsEmptyTheirFieldAndPreview()
        Using w As newRoomWizard4 = NewWizard()
            Dim fields() As TextBox = {w.eIntroVideo, w.eAlertSound, w.eBackgroundIntro, w.eBackgroundStart, w.eMusicStart, w.tbIngameVideo, w.eWinVideo, w.eLoseVideo}
            For Each f As TextBox In fields
                f.Text = "C:\media\file.mp4"
            Next
            graphicsUtils.peviewImage(w.pbPreviewImage1, NewImage("intro.png"))

            For Each b As Button In {w.bIntroVideoClear, w.bAlertSoundClear, w.bBackgroundIntroClear, w.bBackgroundStartClear, w.bMusicStartClear, w.btnIngameVideoClear, w.bWinVideoClear, w.bLoseVideoClear}
                Fire(b, "OnClick")
            Next

            Assert.All(fields, Sub(f) Assert.Equal("", f.Text))
            Assert.Null(w.pbPreviewImage1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ActionsGridShowsTypesAndOpensTheSelectedAction()
        Using w As newRoomWizard4 = NewWizard()
            Dim hints As List(Of roomHint) = localRoomSingleton.Current.RoomTemplate.roomHints
            hints.Add(New roomHint With {.Name = "Open door", .TriggerType = RoomHintTriggerTypes.KeypadEntry})
            hints.Add(New roomHint With {.Name = "Every morning", .TriggerType = RoomHintTriggerTypes.TimedSchedule})
            hints.Add(New roomHint With {.Name = "Counter", .ClueCounterScript = True})
            Run(w, "reloadHints")

            Dim grid As Janus.Windows.GridEX.GridEX = w.GridEX1
            Dim rows = grid.GetRows().ToDictionary(Function(r) CStr(r.Cells("Action").Value), Function(r) CStr(r.Cells("Type").Value))
            Assert.Equal(2, rows.Count)
            Assert.Equal("Keypad entry", rows("Open door"))
            Assert.Equal("Timed event (schedule)", rows("Every morning"))

            ' A double click on the current row opens the action editor on that action.
            Dim shown As String = ""
            Answer(Of formActionWizard2)(Sub(f)
                                             shown = f.tbName.Text
                                             f.Close()
                                         End Sub)
            grid.MoveTo(grid.GetRows().First(Function(r) CStr(r.Cells("Action").Value) = "Open door"))
            Fire(grid, "OnDoubleClick")
            Assert.Equal("Open door", shown)
        End Using
    End Sub

    <Fact>
    Public Sub NewActionIsCopiedBackSavedAndScripted()
        Using w As newRoomWizard4 = NewWizard()
            Dim picture As String = NewImage("clue.png")
            Answer(Of formActionWizard2)(Sub(f)
                                             f.tbName.Text = "Show clue"
                                             f.rbKeypad.Checked = True
                                             f.tbKeypadCode.Text = "1234"
                                             f.tbSceneImage.Text = picture
                                             f.btnSave.PerformClick()
                                         End Sub)
            Fire(w.tsmAddHint, "OnClick")

            Dim room As String = localRoomSingleton.Current.CurrentRoomPath
            localRoomSingleton.Free()
            Dim rh As roomHint = localRoomSingleton.Current.RoomTemplate.roomHints.Single(Function(h) h.Name = "Show clue")
            Assert.Equal(RoomHintTriggerTypes.KeypadEntry, rh.TriggerType)
            Assert.Equal("clue.png", rh.ImageFileAction)
            Assert.True(File.Exists(room & "clue.png"))
            Assert.Contains(":autogen:SetImage(""clue.png"")", File.ReadAllText(room & rh.rhGUID))
            Assert.Contains($"AddKeyCode(""1234""; ""{rh.rhGUID}"")", File.ReadAllText(room & "General.Start.ers"))
            Dim grid As Janus.Windows.GridEX.GridEX = w.GridEX1
            Assert.Equal("Show clue", grid.GetRows().Single().Cells("Action").Value)
        End Using
    End Sub

    ''' <summary>
    ''' The win, lose and follow-up lists show the action whose GUID they hold: what is picked (or
    ''' stored) is what gets saved.
    ''' </summary>
    <Fact>
    Public Sub PickedActionsAreWhatGetsSaved()
        Using w As newRoomWizard4 = NewWizard()
            Dim t As localRoomTemplate = localRoomSingleton.Current.RoomTemplate
            For Each n As String In {"Zulu", "Light switch", "Alpha", "Bonus time", "Mike"}
                t.roomHints.Add(New roomHint With {.Name = n})
            Next
            Dim guidOf = Function(n As String) t.roomHints.Single(Function(h) h.Name = n).rhGUID
            t.WinAction = guidOf("Alpha")
            t.LoseAction = guidOf("Zulu")
            Run(w, "resetWizard")
            Assert.Equal({"Alpha", "Zulu"}, {w.cbWinAction.Text, w.cbLoseAction.Text})

            localRoomSingleton.Current.ExternalControllers.AddRange({New externalController With {.ID = 2}, New externalController With {.ID = 10}})
            Answer(Of formActionWizard2)(Sub(f)
                                             f.tbName.Text = "Door"
                                             f.cbEmExternalMessageDevice.SelectedIndex = f.cbEmExternalMessageDevice.FindStringExact("10 - New microcontroller")
                                             f.cbFollowUpAction.SelectedIndex = f.cbFollowUpAction.FindStringExact("Light switch")
                                             f.cKeyPadFalse.SelectedIndex = f.cKeyPadFalse.FindStringExact("Mike")
                                             f.btnSave.PerformClick()
                                         End Sub)
            Fire(w.tsmAddHint, "OnClick")

            localRoomSingleton.Free()
            t = localRoomSingleton.Current.RoomTemplate
            Assert.Equal({guidOf("Alpha"), guidOf("Zulu")}, {t.WinAction, t.LoseAction})
            Dim door As roomHint = t.roomHints.Single(Function(h) h.Name = "Door")
            Assert.Equal({guidOf("Light switch"), guidOf("Mike")}, {door.FollowUpScript, door.KeypadTriggerIncorrectScript})
            Assert.Equal(10, door.ExternalDeviceID)
        End Using
    End Sub

    ''' <summary>
    ''' After "Advanced" rebuilt a generated script, the reopened editor shows it, so Save after
    ''' unticking "Automatically generate" keeps the generated lines.
    ''' </summary>
    <Fact>
    Public Sub RebuiltScriptIsShownAndKeptAfterUnticking()
        Using w As newRoomWizard4 = NewWizard()
            Dim rh As New roomHint With {.Name = "Greet", .MessageTextAction = "Hello"}
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
            localRoomSingleton.Current.RoomTemplate.rebuildScripts()
            Dim shown As String = ""
            Answer(Of formActionWizard2)(Sub(f)
                                             shown = f.tbEditor.Text
                                             f.cbAutogenerateActionScript.Checked = False
                                             f.btnSave.PerformClick()
                                         End Sub)
            Run(w, "EditHint", rh, True)

            Assert.Contains(":autogen:SetMessage(""Hello""", shown)
            Assert.Contains(":autogen:SetMessage(""Hello""", File.ReadAllText(localRoomSingleton.Current.CurrentRoomPath & rh.rhGUID))
        End Using
    End Sub

    <Fact>
    Public Sub RemovingAnActionByGuidDeletesItsScript()
        Dim room As String = TestRooms.UseNewRoom()
        Dim rh As New roomHint With {.Name = "Alarm"}
        localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
        localRoomSingleton.Current.RoomTemplate.rebuildScripts()
        Assert.True(File.Exists(room & rh.rhGUID))

        Assert.True(localRoomSingleton.Current.removeHintWithGUID(rh.rhGUID.ToLower(), True))

        Assert.False(File.Exists(room & rh.rhGUID))
        Assert.Empty(localRoomSingleton.Current.RoomTemplate.roomHints)
    End Sub

    <Fact>
    Public Sub SavedRoomHoldsTheFieldsAndItsMedia()
        Using w As newRoomWizard4 = NewWizard()
            w.eHeaderLabel.Text = "Hurry up"
            w.nMinutes1.Value = 75
            w.cbShadow.Checked = True
            w.eBackgroundStart.Text = NewImage("cellar.png")
            Run(w, "saveRoomTemplate")

            Dim room As String = localRoomSingleton.Current.CurrentRoomPath
            localRoomSingleton.Free()
            Dim t As localRoomTemplate = localRoomSingleton.Current.RoomTemplate
            Assert.Equal("Hurry up", t.GameHeaderLabel)
            Assert.Equal(75, t.RemainingMinutes)
            Assert.True(t.roomFont.dropShadow)
            Assert.Equal("cellar.png", t.GameBackgroundImageFile)
            Assert.Contains("SetScreenBackgroundImage(""cellar.png"")", File.ReadAllText(room & "General.Start.ers"))
            ' The field now holds the room's copy, and its preview shows it.
            Assert.Equal(room & "cellar.png", w.pbPreviewImage2.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub AudioSamplePlaysAndAClickStopsIt()
        Using w As newRoomWizard4 = NewWizard()
            Dim sound As String = NewImage("alert.wav")
            w.eAlertSound.Text = sound
            mediaUtils.stopSingleSoundsPlaying()

            Fire(w.btnPlayAlertAudio, "OnClick")
            Assert.Equal(1, mediaUtils.SingleSoundsPlaying.Count)
            Fire(w.btnPlayAlertAudio, "OnClick")
            Assert.Empty(mediaUtils.SingleSoundsPlaying)
        End Using
    End Sub

    <Fact>
    Public Sub TextLocationsMovedInThePreviewAreTheRoomsAfterwards()
        Using w As newRoomWizard4 = NewWizard()
            Answer(Of formClient)(Sub(f)
                                      f.SceneHeaderObject.LocationXp = 42
                                      f.DialogResult = DialogResult.OK
                                  End Sub)
            Fire(w.btnPreview, "OnClick")
            w.Hide()

            localRoomSingleton.Free()
            Assert.Equal(42, localRoomSingleton.Current.RoomTemplate.headerLabel.LocationXp)
        End Using
    End Sub

    <Fact>
    Public Sub ActionLocationPreviewKeepsWhatWasMoved()
        TestRooms.UseNewRoom()
        Using f As New formActionWizard2()
            f.rh = New roomHint()
            f.SceneFont = New localRoomLayoutLabelObject("DejaVu Sans", False, False, False, "", "")
            For Each p As String In {"SceneHeaderObject", "SceneTimerObject", "SceneMessageObject", "SceneVideoObject", "FollowUpSubtimerObject", "SceneImageObject"}
                CallByName(f, p, CallType.Let, New localRoomLayoutLabelObject())
            Next
            Answer(Of formClient)(Sub(c)
                                      c.FollowUpSubtimerObject.LocationYp = 7
                                      c.DialogResult = DialogResult.OK
                                  End Sub)
            Fire(f.btnFollowUpSubtimerLocation, "OnClick")
            f.Hide()

            Assert.Equal(7, f.FollowUpSubtimerObject.LocationYp)
            Assert.True(f.cbChangeLocations.Checked)
        End Using
    End Sub
End Class
