Imports System.Reflection

''' <summary>The room wizard (newRoomWizard4) and its action editor (formActionWizard2).</summary>
Public Class RoomWizardTests
    ''' <summary>
    ''' Invokes an instance method by name, public or not, through reflection and returns its
    ''' result. It throws if no method has that name or if several overloads share it.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>A new room with a font this computer has, and a wizard loaded on it.</summary>
    Private Shared Function NewWizard() As newRoomWizard4
        UseNewRoom()
        ' The font is set before resetWizard runs, so the wizard fills its font fields from it.
        localRoomSingleton.Current.RoomTemplate.roomFont.FontFamily = "DejaVu Sans"
        Dim w As New newRoomWizard4()
        ' resetWizard fills every wizard field from the current room. Run calls it by name because
        ' it is not public.
        Run(w, "resetWizard")
        Return w
    End Function

    <Fact>
    Public Sub ClearButtonsEmptyTheirFieldAndPreview()
        Using w As newRoomWizard4 = NewWizard()
            ' Each of the eight fields lines up by position with a clear button in the next loop.
            ' After every button is clicked, every field must be empty.
            Dim fields() As TextBox = {w.eIntroVideo, w.eAlertSound, w.eBackgroundIntro, w.eBackgroundStart, w.eMusicStart, w.tbIngameVideo, w.eWinVideo, w.eLoseVideo}
            For Each f As TextBox In fields
                f.Text = "C:\media\file.mp4"
            Next
            ' An image is loaded into the first preview box so that the clear buttons can be seen
            ' to empty it as well.
            graphicsUtils.peviewImage(w.pbPreviewImage1, NewImage("intro.png"))

            For Each b As Button In {w.bIntroVideoClear, w.bAlertSoundClear, w.bBackgroundIntroClear, w.bBackgroundStartClear, w.bMusicStartClear, w.btnIngameVideoClear, w.bWinVideoClear, w.bLoseVideoClear}
                Raise(b, "OnClick")
            Next

            Assert.All(fields, Sub(f) Assert.Equal("", f.Text))
            Assert.Null(w.pbPreviewImage1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ActionsGridShowsTypesAndOpensTheSelectedAction()
        Using w As newRoomWizard4 = NewWizard(), dialogs As New DialogCatcher
            ' Three actions are added straight to the template, and reloadHints then refills the
            ' grid from it.
            Dim hints As List(Of roomHint) = localRoomSingleton.Current.RoomTemplate.roomHints
            hints.Add(New roomHint With {.Name = "Open door", .TriggerType = RoomHintTriggerTypes.KeypadEntry})
            hints.Add(New roomHint With {.Name = "Every morning", .TriggerType = RoomHintTriggerTypes.TimedSchedule})
            hints.Add(New roomHint With {.Name = "Counter", .ClueCounterScript = True})
            Run(w, "reloadHints")

            Dim grid As Janus.Windows.GridEX.GridEX = w.GridEX1
            Dim rows = grid.GetRows().ToDictionary(Function(r) CStr(r.Cells("Action").Value), Function(r) CStr(r.Cells("Type").Value))
            ' Only two rows appear because the ClueCounterScript action is left out. The trigger
            ' types show as readable text.
            Assert.Equal(2, rows.Count)
            Assert.Equal("Keypad entry", rows("Open door"))
            Assert.Equal("Timed event (schedule)", rows("Every morning"))

            Dim shown As String = ""
            ' The handler is given the next formActionWizard2 that opens. It records the name
            ' field and closes the form, which shows which action the double-click opened.
            dialogs.Reply(Of formActionWizard2)(Sub(f)
                                                    shown = f.tbName.Text
                                                    f.Close()
                                                End Sub)
            grid.MoveTo(grid.GetRows().First(Function(r) CStr(r.Cells("Action").Value) = "Open door"))
            Raise(grid, "OnDoubleClick")
            Assert.Equal("Open door", shown)
        End Using
    End Sub

    ''' <summary>A new action is saved and scripted with what was picked; win and lose show what is stored.</summary>
    <Fact>
    Public Sub PickedActionsAreWhatGetsSaved()
        Using w As newRoomWizard4 = NewWizard(), dialogs As New DialogCatcher
            Dim t As localRoomTemplate = localRoomSingleton.Current.RoomTemplate
            For Each n As String In {"Zulu", "Light switch", "Alpha", "Bonus time", "Mike"}
                t.roomHints.Add(New roomHint With {.Name = n})
            Next
            ' guidOf turns an action's name into its GUID. The names are added out of alphabetical
            ' order.
            Dim guidOf = Function(n As String) t.roomHints.Single(Function(h) h.Name = n).rhGUID
            t.WinAction = guidOf("Alpha")
            t.LoseAction = guidOf("Zulu")
            ' The wizard is reset after WinAction and LoseAction are set, so its combo boxes show
            ' the names behind the stored GUIDs.
            Run(w, "resetWizard")
            Assert.Equal({"Alpha", "Zulu"}, {w.cbWinAction.Text, w.cbLoseAction.Text})

            ' Two controllers are added with IDs 2 and 10. The editor lists them as text, and the
            ' pick "10 - New microcontroller" must be saved as ExternalDeviceID 10.
            localRoomSingleton.Current.ExternalControllers.AddRange({New externalController With {.ID = 2}, New externalController With {.ID = 10}})
            ' The handler fills the new action's editor as a user would and saves it. The
            ' follow-up and wrong-code choices are picked by action name but are expected back as
            ' GUIDs.
            dialogs.Reply(Of formActionWizard2)(Sub(f)
                                                    f.tbName.Text = "Door"
                                                    f.rbKeypad.Checked = True
                                                    f.tbKeypadCode.Text = "1234"
                                                    f.tbSceneImage.Text = NewImage("clue.png")
                                                    f.cbEmExternalMessageDevice.SelectedIndex = f.cbEmExternalMessageDevice.FindStringExact("10 - New microcontroller")
                                                    f.cbFollowUpAction.SelectedIndex = f.cbFollowUpAction.FindStringExact("Light switch")
                                                    f.cKeyPadFalse.SelectedIndex = f.cKeyPadFalse.FindStringExact("Mike")
                                                    f.btnSave.PerformClick()
                                                End Sub)
            Raise(w.tsmAddHint, "OnClick")

            ' The room path is kept before freeing, because the checks below read the room as it
            ' was reloaded from disk.
            Dim room As String = localRoomSingleton.Current.CurrentRoomPath
            localRoomSingleton.Free()
            t = localRoomSingleton.Current.RoomTemplate
            Assert.Equal({guidOf("Alpha"), guidOf("Zulu")}, {t.WinAction, t.LoseAction})
            Dim door As roomHint = t.roomHints.Single(Function(h) h.Name = "Door")
            Assert.Equal({guidOf("Light switch"), guidOf("Mike")}, {door.FollowUpScript, door.KeypadTriggerIncorrectScript})
            Assert.Equal(10, door.ExternalDeviceID)
            Assert.Equal(RoomHintTriggerTypes.KeypadEntry, door.TriggerType)
            Assert.Equal("clue.png", door.ImageFileAction)
            Assert.True(File.Exists(room & "clue.png"))
            Assert.Contains(":autogen:SetImage(""clue.png"")", File.ReadAllText(room & door.rhGUID))
            Assert.Contains($"AddKeyCode(""1234""; ""{door.rhGUID}"")", File.ReadAllText(room & "General.Start.ers"))
            Assert.Single(w.GridEX1.GetRows(), Function(r) CStr(r.Cells("Action").Value) = "Door")
        End Using
    End Sub

    ''' <summary>A rebuilt script shows in the reopened editor, stays after unticking autogenerate, goes with its action.</summary>
    <Fact>
    Public Sub RebuiltScriptIsShownAndKeptAfterUnticking()
        Using w As newRoomWizard4 = NewWizard(), dialogs As New DialogCatcher
            Dim rh As New roomHint With {.Name = "Greet", .MessageTextAction = "Hello"}
            localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
            localRoomSingleton.Current.RoomTemplate.rebuildScripts()
            Dim shown As String = ""
            dialogs.Reply(Of formActionWizard2)(Sub(f)
                                                    shown = f.tbEditor.Text
                                                    f.cbAutogenerateActionScript.Checked = False
                                                    f.btnSave.PerformClick()
                                                End Sub)
            ' EditHint opens the editor on the action. The handler reads the editor text, unticks
            ' autogenerate and saves, and the generated line must remain in the file.
            Run(w, "EditHint", rh, True)

            Assert.Contains(":autogen:SetMessage(""Hello""", shown)
            Dim script As String = localRoomSingleton.Current.CurrentRoomPath & rh.rhGUID
            Assert.Contains(":autogen:SetMessage(""Hello""", File.ReadAllText(script))

            ' The GUID is passed in lower case with True. The call must return True, delete the
            ' script file and leave no actions.
            Assert.True(localRoomSingleton.Current.removeHintWithGUID(rh.rhGUID.ToLower(), True))
            Assert.False(File.Exists(script))
            Assert.Empty(localRoomSingleton.Current.RoomTemplate.roomHints)
        End Using
    End Sub

    ''' <summary>Closing saves the fields, their media and text locations moved in the preview.</summary>
    <Fact>
    Public Sub SavedRoomHoldsTheFieldsAndItsMedia()
        Using w As newRoomWizard4 = NewWizard(), dialogs As New DialogCatcher
            w.eHeaderLabel.Text = "Hurry up"
            w.nMinutes1.Value = 75
            w.cbShadow.Checked = True
            w.eBackgroundStart.Text = NewImage("cellar.png")
            ' The handler moves the header to X 42 in the preview and returns OK, so the wizard
            ' takes the moved location.
            dialogs.Reply(Of formClient)(Sub(f)
                                             f.SceneHeaderObject.LocationXp = 42
                                             f.DialogResult = DialogResult.OK
                                         End Sub)
            Raise(w.btnPreview, "OnClick")
            ' The form is hidden and its closing handler is raised directly with a fresh
            ' CancelEventArgs. The checks after reloading show that this saves the room.
            w.Hide()
            Raise(w, "newRoomWizard4_Closing", New ComponentModel.CancelEventArgs)

            Dim room As String = localRoomSingleton.Current.CurrentRoomPath
            localRoomSingleton.Free()
            Dim t As localRoomTemplate = localRoomSingleton.Current.RoomTemplate
            Assert.Equal("Hurry up", t.GameHeaderLabel)
            Assert.Equal(75, t.RemainingMinutes)
            Assert.True(t.roomFont.dropShadow)
            Assert.Equal(42, t.headerLabel.LocationXp)
            ' The background image is stored by file name only, because it has been copied into
            ' the room folder. The start script sets it as the screen background.
            Assert.Equal("cellar.png", t.GameBackgroundImageFile)
            Assert.Contains("SetScreenBackgroundImage(""cellar.png"")", File.ReadAllText(room & "General.Start.ers"))
            ' the field and its preview hold the room's copy
            Assert.Equal(room & "cellar.png", w.pbPreviewImage2.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub AudioSamplePlaysAndAClickStopsIt()
        Using w As newRoomWizard4 = NewWizard()
            w.eAlertSound.Text = NewImage("alert.wav")
            ' Stopping any playing sounds first makes the count start from zero.
            mediaUtils.stopSingleSoundsPlaying()

            ' The first click plays the sample, and a second click on the same button stops it.
            Raise(w.btnPlayAlertAudio, "OnClick")
            Assert.Equal(1, mediaUtils.SingleSoundsPlaying.Count)
            Raise(w.btnPlayAlertAudio, "OnClick")
            Assert.Empty(mediaUtils.SingleSoundsPlaying)
        End Using
    End Sub

    <Fact>
    Public Sub ActionLocationPreviewKeepsWhatWasMoved()
        UseNewRoom()
        Using f As New formActionWizard2(), dialogs As New DialogCatcher
            ' The editor needs an action, a scene font and all six layout objects before the
            ' location preview can open. CallByName sets each layout property by its name.
            f.rh = New roomHint()
            f.SceneFont = New localRoomLayoutLabelObject("DejaVu Sans", False, False, False, "", "")
            For Each p As String In {"SceneHeaderObject", "SceneTimerObject", "SceneMessageObject", "SceneVideoObject", "FollowUpSubtimerObject", "SceneImageObject"}
                CallByName(f, p, CallType.Let, New localRoomLayoutLabelObject())
            Next
            ' The preview sets the subtimer's Y to 7 and returns OK. The editor must keep that
            ' value and tick cbChangeLocations.
            dialogs.Reply(Of formClient)(Sub(c)
                                             c.FollowUpSubtimerObject.LocationYp = 7
                                             c.DialogResult = DialogResult.OK
                                         End Sub)
            Raise(f.btnFollowUpSubtimerLocation, "OnClick")
            f.Hide()

            Assert.Equal(7, f.FollowUpSubtimerObject.LocationYp)
            Assert.True(f.cbChangeLocations.Checked)
        End Using
    End Sub
End Class
