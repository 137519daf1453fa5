Imports FastColoredTextBoxNS
Imports System.Drawing

Public Class ScriptEditorTests
    ''' <summary>
    ''' A new room with its General scripts and one action (trigger None) whose script sends a
    ''' message; returns the action.
    ''' </summary>
    Private Shared Function NewRoomWithAction() As roomHint
        Dim room As String = UseNewRoom()
        File.WriteAllText(room & "General.Intro.ers", "ClearAllObjects" & vbCrLf)
        Dim rh As New roomHint With {.Name = "Open the door", .TriggerType = RoomHintTriggerTypes.None}
        localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
        File.WriteAllText(room & rh.rhGUID, "SetMessage(""The door opens"")" & vbCrLf)
        localRoomSingleton.saveRoomConfig()
        Return rh
    End Function

    Private Shared Function OpenEditor() As formScriptEditor
        Dim f As New formScriptEditor
        f.Show()
        Return f
    End Function

    Private Shared Function FindNode(tv As TreeView, category As String, text As String) As TreeNode
        Return tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = category).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    Private Shared Function ColorAt(tb As FastColoredTextBox, word As String) As Color
        Dim rtb As RichTextBox = tb
        rtb.Select(rtb.Text.IndexOf(word), word.Length)
        Return rtb.SelectionColor
    End Function

    ''' <summary>
    ''' Job 1: the tree lists the General scripts and the action under its trigger type; choosing
    ''' the action opens its file (room folder + GUID), a change marks it and Save writes it back
    ''' in UTF-8. Choosing a category (the harmless mistake) opens nothing.
    ''' </summary>
    <Fact>
    Public Sub ScriptOpenedChangedAndSaved()
        Dim rh As roomHint = NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor(), dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            Assert.NotNull(FindNode(f.tvRoomScripts, "General", "General.Intro.ers"))
            f.tvRoomScripts.SelectedNode = f.tvRoomScripts.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Script")
            Assert.False(f.tbEditor.Enabled)

            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "Script", "Open the door")
            Assert.Equal("SetMessage(""The door opens"")", f.tbEditor.Lines(0))
            Assert.Equal($"GUID: {rh.rhGUID}", f.lblGUID.Text)

            f.tbEditor.AppendText("WinRoom")
            f.GetType().GetMethod("tbEditor_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.tbEditor, New KeyEventArgs(Keys.W)})
            Assert.Equal("Open the door*", f.tvRoomScripts.SelectedNode.Text)
            Raise(f, "btnSaveScript_Click")
            Assert.True(dialogs.Saw("Save changes"))
        End Using
        Dim saved As Byte() = File.ReadAllBytes(localRoomSingleton.Current.CurrentRoomPath & rh.rhGUID)
        Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, saved.Take(3).ToArray)
        Assert.Equal({"SetMessage(""The door opens"")", "WinRoom"}, System.Text.Encoding.UTF8.GetString(saved, 3, saved.Length - 3).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    ''' <summary>
    ''' Job 2: commands are blue, quoted text maroon, braces purple and comments green, the GUID
    ''' menu inserts an action's GUID and the tool tip over a line names the action instead.
    ''' </summary>
    <Fact>
    Public Sub GuidInsertedAndResolvedToActionName()
        Dim rh As roomHint = NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor()
            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "General", "General.Intro.ers")
            f.tbEditor.Text = "SetMessage(""Alert me"") // PlayAudioFile" & vbCrLf & "RunScript("""")"
            Assert.Equal(Color.Blue.ToArgb, ColorAt(f.tbEditor, "SetMessage").ToArgb)
            Assert.Equal(Color.Maroon.ToArgb, ColorAt(f.tbEditor, "Alert").ToArgb)
            Assert.Equal(Color.Green.ToArgb, ColorAt(f.tbEditor, "PlayAudioFile").ToArgb)

            f.tbEditor.Select(f.tbEditor.Text.LastIndexOf(""""), 0)
            Dim menu As ToolStripMenuItem = f.cmEditor.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Script")
            menu.DropDownItems(0).PerformClick()
            Assert.Equal($"RunScript(""{rh.rhGUID}"")", f.tbEditor.Lines(1))
            Assert.Equal(Color.Purple.ToArgb, ColorAt(f.tbEditor, rh.rhGUID).ToArgb)

            Dim e As New ToolTipNeededEventArgs(New Place(12, 1))
            f.GetType().GetMethod("tbEditor_ToolTipNeeded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.tbEditor, e})
            Assert.Equal("RunScript(""Open the door"")", e.ToolTipText)
        End Using
    End Sub

    ''' <summary>
    ''' The action editor's script box is coloured as the script editor's.
    ''' </summary>
    <Fact>
    Public Sub ActionEditorScriptIsHighlighted()
        NewRoomWithAction()
        Using f As New formActionWizard2
            f.tbEditor.Text = "SetMessage(""Alert me"") // note" & vbCrLf & ":autogen:WinRoom"
            Assert.Equal(Color.Blue.ToArgb, ColorAt(f.tbEditor, "SetMessage").ToArgb)
            Assert.Equal(Color.Maroon.ToArgb, ColorAt(f.tbEditor, "Alert").ToArgb)
            Assert.Equal(Color.Green.ToArgb, ColorAt(f.tbEditor, "note").ToArgb)
            Assert.Equal(Color.Gray.ToArgb, ColorAt(f.tbEditor, "autogen").ToArgb)
        End Using
    End Sub

    ''' <summary>
    ''' A keypad-entry action is in the tree, where choosing it opens its script, and in the
    ''' "Insert GUID from..." menus of the script editor and the action editor.
    ''' </summary>
    <Fact>
    Public Sub KeypadEntryActionIsListed()
        Dim rh As roomHint = NewRoomWithAction()
        rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
        Dim guidIn = Function(m As ContextMenuStrip) m.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Keypad entry").DropDownItems(0).Tag
        Using f As formScriptEditor = OpenEditor(), w As New formActionWizard2
            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "Keypad entry", "Open the door")
            Assert.Equal("SetMessage(""The door opens"")", f.tbEditor.Lines(0))
            Assert.Equal({rh.rhGUID, rh.rhGUID}, {guidIn(f.cmEditor), guidIn(w.cmEditor)})
        End Using
    End Sub

    ''' <summary>
    ''' Job 3: the glossary lists every offered command once under its group with its signature
    ''' and help, and a double click inserts its example into the open script.
    ''' </summary>
    <Fact>
    Public Sub GlossaryListsEveryCommandAndInsertsItsExample()
        NewRoomWithAction()
        Dim offered = ScriptFunctions.GetScriptFunctions.Where(Function(sf) sf.ShowInEditor).ToList
        Using f As formScriptEditor = OpenEditor()
            Dim listed = f.tvFunctions.Nodes.Cast(Of TreeNode).SelectMany(Function(g) g.Nodes.Cast(Of TreeNode).Select(Function(n) g.Text & "." & n.Text)).ToList
            Assert.Equal(offered.Select(Function(sf) sf.Group.ToString & "." & sf.FunctionName).OrderBy(Function(s) s), listed.OrderBy(Function(s) s))
            Assert.Equal(f.tvFunctions.Nodes.Count, f.tvFunctions.Nodes.Cast(Of TreeNode).Select(Function(g) g.Text).Distinct.Count)

            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "General", "General.Intro.ers")
            f.tvFunctions.SelectedNode = FindNode(f.tvFunctions, "MessageActions", "SetMessage")
            Assert.Equal("SetMessage", f.lblFunction.Text)
            Assert.Contains("SetMessage(string Message; optional string ColorName)", f.tbSummary.Text)
            Assert.Contains("Sends a text message.", f.tbSummary.Text)
            f.tbEditor.Select(f.tbEditor.TextLength, 0)
            Raise(f, "tvFunctions_DoubleClick")
            Assert.Equal("SetMessage("""")", f.tbEditor.Lines.Last)
            Assert.EndsWith("*", f.tvRoomScripts.SelectedNode.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Job 4: a file dropped on the resources is copied into the room and listed under its kind;
    ''' Delete removes it after the question. Delete with a category selected does nothing.
    ''' </summary>
    <Fact>
    Public Sub ResourceDroppedListedAndDeleted()
        NewRoomWithAction()
        Dim source As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        File.WriteAllText(source, "x")
        Using f As formScriptEditor = OpenEditor(), dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {source}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            f.GetType().GetMethod("tvResources_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.tvResources, drop})
            Dim roomFile As String = localRoomSingleton.Current.CurrentRoomPath & Path.GetFileName(source)
            Assert.True(File.Exists(roomFile))

            f.tvResources.SelectedNode = f.tvResources.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Images")
            Raise(f, "btnDeleteResource_Click")
            Assert.Empty(dialogs.Titles)

            f.tvResources.SelectedNode = FindNode(f.tvResources, "Images", Path.GetFileName(source))
            Raise(f, "btnDeleteResource_Click")
            Assert.False(File.Exists(roomFile))
            Assert.Empty(f.tvResources.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Images").Nodes)
        End Using
    End Sub

    ''' <summary>
    ''' The "Scripts & settings only" export holds the General scripts and each action's script
    ''' (named by its GUID, without extension), but no media.
    ''' </summary>
    <Fact>
    Public Sub ScriptsOnlyExportHoldsActionScripts()
        Dim rh As roomHint = NewRoomWithAction()
        File.WriteAllText(localRoomSingleton.Current.CurrentRoomPath & "door.png", "x")
        Dim zip As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Using dialogs As New DialogCatcher
            Assert.True(GetType(FileUtils).GetMethod("SaveRoomFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {RoomExportStyles.ScriptsOnly, zip}))
            Assert.True(FileUtils.UnZipRoomFolder(zip, target))
        End Using
        Assert.True(File.Exists(Path.Combine(target, "General.Intro.ers")))
        Assert.Equal("SetMessage(""The door opens"")", File.ReadAllText(Path.Combine(target, rh.rhGUID)).Trim())
        Assert.False(File.Exists(Path.Combine(target, "door.png")))
    End Sub

    ''' <summary>
    ''' The rule the resource jobs rest on: a full path is copied into the room and its name
    ''' returned; a file already in the room, or a bare name, is returned unchanged and not copied.
    ''' </summary>
    <Fact>
    Public Sub ImportResourceCopiesOnlyFilesFromOutsideTheRoom()
        Dim room As String = UseNewRoom(1)
        Dim source As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mp3")
        File.WriteAllText(source, "sound")
        Assert.Equal(Path.GetFileName(source), FileUtils.ImportResource(source))
        Dim inRoom As String = Path.Combine(room.Replace("\"c, Path.DirectorySeparatorChar), Path.GetFileName(source))
        Assert.Equal("sound", File.ReadAllText(inRoom))
        Assert.Equal(Path.GetFileName(source), FileUtils.ImportResource(inRoom))
        Assert.Equal("sound", File.ReadAllText(inRoom))
        Assert.Equal("door.png", FileUtils.ImportResource("door.png"))
    End Sub

    ''' <summary>
    ''' Job 5: without a licence the editor runs in demo: 15 minutes counted down once a minute,
    ''' shown on the form.
    ''' </summary>
    <Fact>
    Public Sub EditorRunsAsDemo()
        NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor()
            Assert.True(f.demoMode)
            Assert.True(f.demoTimer.Enabled)
            Assert.Equal(60000, f.demoTimer.Interval)
            Assert.Equal("DEMO MODE: 15 minutes remaining in this session...", f.lDemoMode.Text)
            Raise(f, "demoTimer_Tick")
            Assert.Equal("DEMO MODE: 14 minutes remaining in this session...", f.lDemoMode.Text)
        End Using
    End Sub
End Class
