Imports FastColoredTextBoxNS
Imports System.Drawing

Public Class ScriptEditorTests
    ''' <summary>A new room with its General scripts and one action that sends a message.</summary>
    Private Shared Function NewRoomWithAction() As roomHint
        ' The room path is used as a prefix: file names are appended to it directly, first the
        ' General intro script, then the action's script.
        Dim room As String = UseNewRoom()
        File.WriteAllText(room & "General.Intro.ers", "ClearAllObjects" & vbCrLf)
        Dim rh As New roomHint With {.Name = "Open the door", .TriggerType = RoomHintTriggerTypes.None}
        localRoomSingleton.Current.RoomTemplate.roomHints.Add(rh)
        ' An action's script file is named by its GUID alone, with no extension.
        File.WriteAllText(room & rh.rhGUID, "SetMessage(""The door opens"")" & vbCrLf)
        localRoomSingleton.saveRoomConfig()
        Return rh
    End Function

    ''' <summary>
    ''' Showing the form raises its Load event, so the trees and the editor are filled before a test
    ''' uses them.
    ''' </summary>
    Private Shared Function OpenEditor() As formScriptEditor
        Dim f As New formScriptEditor
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Single throws when the category or the child is missing or duplicated, so each lookup also
    ''' asserts uniqueness.
    ''' </summary>
    Private Shared Function FindNode(tv As TreeView, category As String, text As String) As TreeNode
        Return tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = category).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    ''' <summary>
    ''' Only the first occurrence of word is checked. Colours are compared by ToArgb because Color
    ''' equality also compares names.
    ''' </summary>
    Private Shared Function ColorAt(tb As FastColoredTextBox, word As String) As Color
        Dim rtb As RichTextBox = tb
        rtb.Select(rtb.Text.IndexOf(word), word.Length)
        Return rtb.SelectionColor
    End Function

    ''' <summary>A script chosen in the tree opens, a change marks it, Save writes UTF-8; a category opens nothing.</summary>
    <Fact>
    Public Sub ScriptOpenedChangedAndSaved()
        Dim rh As roomHint = NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor(), dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            ' Choosing a category node rather than a script leaves the editor disabled.
            f.tvRoomScripts.SelectedNode = f.tvRoomScripts.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Script")
            Assert.False(f.tbEditor.Enabled)

            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "Script", "Open the door")
            Assert.Equal("SetMessage(""The door opens"")", f.tbEditor.Lines(0))
            Assert.Equal($"GUID: {rh.rhGUID}", f.lblGUID.Text)

            ' Raise calls the form's handler by name. Pressing Down in the editor must leave the
            ' tree on the open script.
            Raise(f, "tbEditor_KeyDown", New KeyEventArgs(Keys.Down))
            Assert.Equal("Open the door", f.tvRoomScripts.SelectedNode.Text)
            f.tbEditor.Focus()
            ' An edit appends an asterisk to the tree node's text to mark unsaved changes.
            f.tbEditor.AppendText("WinRoom")
            Assert.Equal("Open the door*", f.tvRoomScripts.SelectedNode.Text)
            ' Save asks through a Save changes dialog, which DialogCatcher answers with Yes.
            Raise(f, "btnSaveScript_Click")
            Assert.True(dialogs.Saw("Save changes"))
        End Using
        Dim saved As Byte() = File.ReadAllBytes(localRoomSingleton.Current.CurrentRoomPath & rh.rhGUID)
        ' EF BB BF is the UTF-8 byte order mark.
        Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, saved.Take(3).ToArray)
        ' The file ended in CRLF, so WinRoom lands on a second line; dropping empty entries
        ' ignores any trailing CRLF.
        Assert.Equal({"SetMessage(""The door opens"")", "WinRoom"}, System.Text.Encoding.UTF8.GetString(saved, 3, saved.Length - 3).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    ''' <summary>Both editors colour scripts; a keypad-entry action's GUID is listed, inserted and shown as its name.</summary>
    <Fact>
    Public Sub GuidInsertedAndResolvedToActionName()
        Dim rh As roomHint = NewRoomWithAction()
        ' Switching the trigger type moves the action into the Keypad entry category of the tree.
        rh.TriggerType = RoomHintTriggerTypes.KeypadEntry
        ' Takes the first sub-item of the single Keypad entry menu item; its Tag carries the
        ' action's GUID.
        Dim guidItem = Function(m As ContextMenuStrip) m.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Keypad entry").DropDownItems(0)
        Using f As formScriptEditor = OpenEditor(), w As New formActionWizard2
            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "Keypad entry", "Open the door")
            Assert.Equal("SetMessage(""The door opens"")", f.tbEditor.Lines(0))
            Assert.Equal(rh.rhGUID, guidItem(w.cmEditor).Tag)
            ' Both editors get a command, a quoted argument and a // comment. The script editor
            ' also gets RunScript with empty quotes, and the wizard gets an :autogen: line.
            Dim coloured As String = "SetMessage(""Alert me"") // PlayAudioFile" & vbCrLf
            f.tbEditor.Text = coloured & "RunScript("""")"
            w.tbEditor.Text = coloured & ":autogen:WinRoom"
            For Each tb As FastColoredTextBox In {f.tbEditor, w.tbEditor}
                ' The first SetMessage is the command, so it is blue. Alert is inside quotes, so
                ' it is maroon. PlayAudioFile occurs only after //, so it is green.
                Assert.Equal(Color.Blue.ToArgb, ColorAt(tb, "SetMessage").ToArgb)
                Assert.Equal(Color.Maroon.ToArgb, ColorAt(tb, "Alert").ToArgb)
                Assert.Equal(Color.Green.ToArgb, ColorAt(tb, "PlayAudioFile").ToArgb)
            Next
            Assert.Equal(Color.Gray.ToArgb, ColorAt(w.tbEditor, "autogen").ToArgb)

            ' LastIndexOf finds the closing quote of RunScript(""), so the zero-length selection
            ' puts the caret between the two quotes.
            f.tbEditor.Select(f.tbEditor.Text.LastIndexOf(""""), 0)
            guidItem(f.cmEditor).PerformClick()
            Assert.Equal($"RunScript(""{rh.rhGUID}"")", f.tbEditor.Lines(1))
            Assert.Equal(Color.Purple.ToArgb, ColorAt(f.tbEditor, rh.rhGUID).ToArgb)

            ' Place(12, 1) is character 12 of the zero-based second line. RunScript(" is 11
            ' characters long, so the point falls inside the GUID.
            Dim e As New ToolTipNeededEventArgs(New Place(12, 1))
            ' The handler is private, hence the reflection call. Its tooltip shows the line with
            ' the GUID replaced by the action's name.
            f.GetType().GetMethod("tbEditor_ToolTipNeeded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.tbEditor, e})
            Assert.Equal("RunScript(""Open the door"")", e.ToolTipText)
        End Using
    End Sub

    ''' <summary>The glossary lists each command once with its help; a double click inserts its example.</summary>
    <Fact>
    Public Sub GlossaryListsEveryCommandAndInsertsItsExample()
        NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor()
            Dim listed = f.tvFunctions.Nodes.Cast(Of TreeNode).SelectMany(Function(g) g.Nodes.Cast(Of TreeNode).Select(Function(n) g.Text & "." & n.Text)).ToList
            ' Both lists are sorted, so tree order does not matter, but a missing, extra or
            ' repeated command makes them differ.
            Assert.Equal(ScriptFunctions.GetScriptFunctions.Where(Function(sf) sf.ShowInEditor).Select(Function(sf) sf.Group.ToString & "." & sf.FunctionName).OrderBy(Function(s) s), listed.OrderBy(Function(s) s))
            ' No group name appears twice among the top-level nodes.
            Assert.Equal(f.tvFunctions.Nodes.Count, f.tvFunctions.Nodes.Cast(Of TreeNode).Select(Function(g) g.Text).Distinct.Count)

            ' A script must be open to receive the inserted example.
            f.tvRoomScripts.SelectedNode = FindNode(f.tvRoomScripts, "General", "General.Intro.ers")
            f.tvFunctions.SelectedNode = FindNode(f.tvFunctions, "MessageActions", "SetMessage")
            Assert.Equal("SetMessage", f.lblFunction.Text)
            Assert.Contains("SetMessage(string Message; optional string ColorName)", f.tbSummary.Text)
            Assert.Contains("Sends a text message.", f.tbSummary.Text)
            ' With the caret at the end, the example becomes the last line and the script is
            ' marked changed.
            f.tbEditor.Select(f.tbEditor.TextLength, 0)
            Raise(f, "tvFunctions_DoubleClick")
            Assert.Equal("SetMessage("""")", f.tbEditor.Lines.Last)
            Assert.EndsWith("*", f.tvRoomScripts.SelectedNode.Text)
        End Using
    End Sub

    ''' <summary>A dropped file is copied into the room (not one already there), listed and deleted.</summary>
    <Fact>
    Public Sub ResourceDroppedListedAndDeleted()
        NewRoomWithAction()
        ' A unique .png name, so the file is filed under Images and is not already in the room.
        Dim source As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        File.WriteAllText(source, "x")
        Using f As formScriptEditor = OpenEditor(), dialogs As New DialogCatcher With {.Answer = DialogResult.Yes}
            Raise(f, "tvResources_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {source}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            ' The room path's backslashes become the platform separator before the file name is
            ' combined with it.
            Dim roomFile As String = Path.Combine(localRoomSingleton.Current.CurrentRoomPath.Replace("\"c, Path.DirectorySeparatorChar), Path.GetFileName(source))
            Assert.True(File.Exists(roomFile))
            ' ImportResource reduces a path inside the room to the bare file name, and it leaves a
            ' bare name as it is.
            Assert.Equal(Path.GetFileName(source), FileUtils.ImportResource(roomFile))
            Assert.Equal("x", File.ReadAllText(roomFile))
            Assert.Equal("door.png", FileUtils.ImportResource("door.png"))

            ' With only the category selected, Delete shows no dialog.
            f.tvResources.SelectedNode = f.tvResources.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Images")
            Raise(f, "btnDeleteResource_Click")
            Assert.Empty(dialogs.Titles)

            f.tvResources.SelectedNode = FindNode(f.tvResources, "Images", Path.GetFileName(source))
            Raise(f, "btnDeleteResource_Click")
            Assert.False(File.Exists(roomFile))
            Assert.Empty(f.tvResources.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Images").Nodes)
        End Using
    End Sub

    ''' <summary>Without a licence the editor runs in demo, 15 minutes counted down once a minute.</summary>
    <Fact>
    Public Sub EditorRunsAsDemo()
        NewRoomWithAction()
        Using f As formScriptEditor = OpenEditor()
            Assert.True(f.demoMode)
            Assert.True(f.demoTimer.Enabled)
            ' 60000 ms is one minute per tick, and one tick takes the remaining time from 15
            ' minutes to 14.
            Assert.Equal(60000, f.demoTimer.Interval)
            Assert.Equal("DEMO MODE: 15 minutes remaining in this session...", f.lDemoMode.Text)
            Raise(f, "demoTimer_Tick")
            Assert.Equal("DEMO MODE: 14 minutes remaining in this session...", f.lDemoMode.Text)
        End Using
    End Sub
End Class
