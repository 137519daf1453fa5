' Runs the script editor for the current room. The left tree lists room scripts, and selecting one
' loads its file into a syntax-highlighted FastColoredTextBox; the function and resource trees
' supply text to insert at the caret. Every switch goes through saveSwitchFile, which first offers
' to save pending edits to the previously opened node and then reloads the editor; hasChanges,
' previousNode and savedToZIPfile carry that state between handlers. A script node's Tag is either
' a file name (General category) or a roomHint GUID, and it is appended to CurrentRoomPath to form
' the file path. Without a licensed slot, a demo countdown exits the application at zero.
Imports System.Text.RegularExpressions
Imports FastColoredTextBoxNS

Public Class formScriptEditor
    ''' <summary>
    ''' Set by somethingChanged on the first edit of the open script and cleared by saveSwitchFile
    ''' after its save prompt, so the tree node gets at most one asterisk per editing session.
    ''' </summary>
    Public hasChanges As Boolean = False
    ''' <summary>
    ''' Within this class it is only ever set to True, on the first edit and by resetScreen.
    ''' </summary>
    Public hasExitChanges As Boolean = False
    ''' <summary>
    ''' Starts True and is cleared in Load only when the open slot falls within the activation
    ''' count.
    ''' </summary>
    Public demoMode As Boolean = True
    ''' <summary>
    ''' Decremented once per demoTimer tick and shown in the title and lDemoMode label.
    ''' </summary>
    Dim demoMinutesRemaining As Integer = 15
    ''' <summary>
    ''' The node whose script is loaded in tbEditor. Nothing when a category or a missing file is
    ''' selected, which makes saveSwitchFile skip the save prompt, keeps TextChanged from recording
    ''' edits and blocks function insertion.
    ''' </summary>
    Dim previousNode As TreeNode = Nothing
    ''' <summary>
    ''' Cleared whenever scripts or resources change, and set again by a successful ExportRoom or by
    ''' resetScreen.
    ''' </summary>
    Dim savedToZIPfile As Boolean = True
    ' Set when another instance is being started, so closing starts no main menu.
    Dim closingForExit As Boolean = False

    ' Syntax highlighting colors
    Private PurpleStyle As New TextStyle(Brushes.Purple, Nothing, FontStyle.Regular)
    Private MaroonStyle As New TextStyle(Brushes.Maroon, Nothing, FontStyle.Regular)
    Private GreenStyle As New TextStyle(Brushes.Green, Nothing, FontStyle.Italic)
    Private GrayStyle As New TextStyle(Brushes.Gray, Nothing, FontStyle.Italic)
    Private BlueStyle As New TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)

    ''' <summary>
    ''' Leaves btnRoomEditor visible; the other constructor can hide it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Same as the parameterless constructor, except that limitAccess = True hides btnRoomEditor.
    ''' </summary>
    Public Sub New(limitAccess As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If limitAccess Then
            btnRoomEditor.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Decides demo mode first so setFormTitle knows whether to show the countdown, then fills all
    ''' trees through reLoad. Because updateDialogTitle runs after setFormTitle, the caption shows
    ''' the room name until the first demo tick rewrites it.
    ''' </summary>
    Private Sub formScriptEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim NumeroCopiesInstallate As Integer = activation.activationCount()
        Dim numeroCopiaAperta As Integer = localRoomSingleton.Current().Slot

        ' Example: with activationCount 2, slot 1 or 2 leaves demo mode; slot 0 or 3 stays in demo
        ' mode.
        If numeroCopiaAperta > 0 And numeroCopiaAperta <= NumeroCopiesInstallate Then
            demoMode = False
        End If

        If demoMode Then
            demoTimer.Enabled = True
        End If

        setFormTitle()
        updateDialogTitle()
        reLoad()

    End Sub
    Private Sub updateDialogTitle()
        Me.Text = $"Script editor - {localRoomSingleton.Current.RoomName}"
    End Sub
    ''' <summary>
    ''' Only acts in demo mode, writing the remaining minutes to both the caption and the visible
    ''' label.
    ''' </summary>
    Private Sub setFormTitle()
        If demoMode Then
            Dim vText As String = $"DEMO MODE: {demoMinutesRemaining} minutes remaining in this session..."
            Me.Text = vText
            Me.lDemoMode.Text = vText
            Me.lDemoMode.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Each tick removes one minute and refreshes the title. Starting from 15, the fifteenth tick
    ''' reaches 0, shows the closing message and exits the application.
    ''' </summary>
    Private Sub demoTimer_Tick(sender As Object, e As EventArgs) Handles demoTimer.Tick
        demoMinutesRemaining -= 1
        setFormTitle()
        ' Only the exact value 0 triggers the exit. demoTimer is never disabled here, so later
        ' ticks would keep counting below zero.
        If demoMinutesRemaining = 0 Then
            Try
            Catch
            End Try
            MessageBox.Show("Thank you for running the Brisazo Software demo." & vbCrLf &
                            $"Please purchase the full version to remove the {15} minute session limitation.",
                            "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' If Application.Exit throws, it is tried again inside the nested Catch blocks.
            Try
                Application.Exit()
            Catch
                Try
                    Application.Exit()
                Catch
                    Application.Exit()
                End Try
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the three trees. fillTvRoomScripts comes first because it creates the room folder
    ''' that fillResources lists, and it also rebuilds the editor context menu.
    ''' </summary>
    Private Sub reLoad()
        fillTvRoomScripts()
        scriptEditorHelpers.fillSyntax(Me.tvFunctions)
        tvFunctions.CollapseAll()
        scriptEditorHelpers.tvScrollToTop(tvFunctions)

        fillResources(Me.tvResources)

    End Sub
    ''' <summary>
    ''' Sends closing through saveSwitchFile so pending edits get their save prompt before the form
    ''' goes away.
    ''' </summary>
    Private Sub formScriptEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        saveSwitchFile(Me.tvRoomScripts.SelectedNode)
    End Sub
    ''' <summary>
    ''' Builds four categories from the room folder. Images, Audio and Video keep only their listed
    ''' extensions. Other drops all of those plus .ers, so script files never appear. Example:
    ''' "door.PNG" goes under Images, "notes.txt" under Other and "General.main.ers" nowhere.
    ''' </summary>
    Private Sub fillResources(tv As TreeView)
        tv.Nodes.Clear()
        addTvNodes(tv, "Images", 2, localRoomSingleton.Current().CurrentRoomPath(), "*.*", "", "*.jpg;*.png;*.bmp")
        addTvNodes(tv, "Audio", 3, localRoomSingleton.Current().CurrentRoomPath(), "*.*", "", "*.mp3;*.wav")
        addTvNodes(tv, "Video", 4, localRoomSingleton.Current().CurrentRoomPath(), "*.*", "", "*.avi;*.mp4;*.mov")

        Dim Filter As String = "*.jpg;*.png;*.bmp;*.mp3;*.wav;*.avi;*.mp4;*.mov;.ers"
        ' Produces ".JPG;.PNG;...;.ERS", the same form as the upper-cased Path.GetExtension value
        ' that addTvNodes compares against.
        Filter = Filter.Replace("*", "").ToUpper()
        addTvNodes(tv, "Other", 5, localRoomSingleton.Current().CurrentRoomPath(), "*.*", Filter)
        tv.ExpandAll()
        scriptEditorHelpers.tvScrollToTop(tv)
    End Sub
    ''' <summary>
    ''' Inserts a resource file name at the caret. This needs a file node (not a category) in both
    ''' trees and an enabled editor, i.e. a script that actually loaded.
    ''' </summary>
    Private Sub tvResources_DoubleClick(sender As Object, e As EventArgs) Handles tvResources.DoubleClick
        If tvResources.SelectedNode Is Nothing Then Exit Sub
        If tvResources.SelectedNode.Parent Is Nothing Then Exit Sub
        If tvRoomScripts.SelectedNode Is Nothing Then Exit Sub
        If tvRoomScripts.SelectedNode.Parent Is Nothing Then Exit Sub

        If tbEditor.Enabled Then
            ' For nodes built by addTvNodes, Text and Tag both hold the bare file name, so the
            ' inserted text is the name relative to the room folder.
            tbEditor.SelectedText = tvResources.SelectedNode.Text
            somethingChanged()
        End If
    End Sub
    Private Sub btnAddResource_Click(sender As Object, e As EventArgs) Handles btnAddResource.Click
        addResource()
    End Sub
    ''' <summary>
    ''' Shared by the button and the context menu. FileName is cleared so an earlier choice isn't
    ''' preselected. After import the resource tree is rebuilt and the room is marked as not
    ''' exported.
    ''' </summary>
    Private Sub addResource()
        OpenFileDialog1.InitialDirectory = localRoomSingleton.Current().CurrentRoomPath()
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileUtils.ImportResources(OpenFileDialog1.FileNames)
            savedToZIPfile = False
            fillResources(Me.tvResources)
        End If
    End Sub
    ''' <summary>
    ''' Only file drops get the Copy effect; any other data gets None, so DragDrop is not raised for
    ''' it.
    ''' </summary>
    Private Sub tvResources_DragEnter(sender As Object, e As DragEventArgs) Handles tvResources.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub tvResources_DragDrop(sender As Object, e As DragEventArgs) Handles tvResources.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            ' GetData returns Object; assigning it to String() relies on late-bound conversion.
            myFiles = e.Data.GetData(DataFormats.FileDrop)
            FileUtils.ImportResources(myFiles)
            savedToZIPfile = False
            fillResources(Me.tvResources)
        End If
    End Sub
    Private Sub btnDeleteResource_Click(sender As Object, e As EventArgs) Handles btnDeleteResource.Click
        deleteResource()
    End Sub
    ''' <summary>
    ''' Deletes the selected resource file after confirmation. The path is CurrentRoomPath plus the
    ''' node Tag joined without a separator, so CurrentRoomPath must end with one; the same holds
    ''' for every path built this way in this form.
    ''' </summary>
    Private Sub deleteResource()
        If tvResources.SelectedNode Is Nothing Then Exit Sub
        If tvResources.SelectedNode.Parent Is Nothing Then Exit Sub
        If MessageBox.Show($"Delete resource {tvResources.SelectedNode.Text}",
                           "Delete resource", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim vFilename As String = localRoomSingleton.Current().CurrentRoomPath() + tvResources.SelectedNode.Tag
            System.IO.File.Delete(vFilename)
            savedToZIPfile = False
            fillResources(Me.tvResources)
        End If
    End Sub
    Private Sub tsmAdd_Click(sender As Object, e As EventArgs) Handles tsmAdd.Click
        addResource()
    End Sub
    Private Sub tsmDelete_Click(sender As Object, e As EventArgs) Handles tsmDelete.Click
        deleteResource()
    End Sub
    ''' <summary>
    ''' Opens the file through FileUtils.Shell, using the node Text, which equals the Tag for
    ''' resource nodes.
    ''' </summary>
    Private Sub tsmPreview_Click(sender As Object, e As EventArgs) Handles tsmPreview.Click
        If tvResources.SelectedNode Is Nothing Then Exit Sub
        If tvResources.SelectedNode.Parent Is Nothing Then Exit Sub
        Dim vFilename As String = localRoomSingleton.Current().CurrentRoomPath() + tvResources.SelectedNode.Text
        FileUtils.Shell(vFilename)
    End Sub
    ''' <summary>
    ''' Rebuilds the script tree: General from files matching "General.*.ers", then one category per
    ''' TriggerType from the room's roomHints. If no General script exists, checkRoomFile hands off
    ''' to a new instance and the form closes. The context menu is rebuilt last because it mirrors
    ''' this tree.
    ''' </summary>
    Private Sub fillTvRoomScripts()
        tvRoomScripts.Nodes.Clear()

        ' Directory.GetFiles in addTvNodes throws on a missing folder, so the folder is created
        ' first.
        If Not System.IO.Directory.Exists(localRoomSingleton.Current().CurrentRoomPath()) Then
            System.IO.Directory.CreateDirectory(localRoomSingleton.Current().CurrentRoomPath())
        End If

        ' The newKey "General" becomes the node Name that checkRoomFile looks up with
        ' Nodes("General").
        addTvNodes(tvRoomScripts, "General", 6, localRoomSingleton.Current().CurrentRoomPath(), "General.*.ers", "", "", "General")
        ' An empty filter result still adds the category node; fillEditorContextMenu later hides
        ' its submenu. The three timed categories share one image index.
        addTvNodesAdvanced(tvRoomScripts, "Script", 8, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.None).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Timed event (timer)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Timed).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Timed event (schedule)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedSchedule).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Timed event (every second)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedEverySecond).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Clue", 9, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Manual).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Keypad entry", 8, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.KeypadEntry).ToList)
        addTvNodesAdvanced(tvRoomScripts, "Home automation", 10, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.HomeAutomation).ToList)

        ' Closing here still lets the rest of this method run on the current form.
        If Not checkRoomFile() Then Me.Close()

        tvRoomScripts.ExpandAll()
        scriptEditorHelpers.tvScrollToTop(tvRoomScripts)
        fillEditorContextMenu()
    End Sub
    ''' <summary>
    ''' Builds the same script tree on a new TreeView that is not shown, for callers outside the
    ''' form. Unlike fillTvRoomScripts, it neither creates the folder nor names the General node, so
    ''' the folder must already exist.
    ''' </summary>
    Public Shared Function getTvRoomScripts() As TreeView
        Dim tvSavedRoomScripts As New TreeView
        tvSavedRoomScripts.Nodes.Clear()
        addTvNodes(tvSavedRoomScripts, "General", 6, localRoomSingleton.Current().CurrentRoomPath(), "General.*.ers")
        addTvNodesAdvanced(tvSavedRoomScripts, "Script", 8, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.None).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Timed event (timer)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Timed).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Timed event (schedule)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedSchedule).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Timed event (every second)", 7, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.TimedEverySecond).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Clue", 9, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.Manual).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Keypad entry", 8, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.KeypadEntry).ToList)
        addTvNodesAdvanced(tvSavedRoomScripts, "Home automation", 10, localRoomSingleton.Current.RoomTemplate.roomHints.Where(Function(x) x.TriggerType = RoomHintTriggerTypes.HomeAutomation).ToList)
        Return tvSavedRoomScripts
    End Function
    ''' <summary>
    ''' Rebuilds cmEditor as a header item, a separator, then one submenu per script category with
    ''' an item per script. Each item's Tag copies the script node's Tag, so clicking it inserts a
    ''' GUID, or a file name for General scripts.
    ''' </summary>
    Private Sub fillEditorContextMenu()
        Me.cmEditor.Items.Clear()
        Me.cmEditor.Items.Add("Insert GUID from...")
        Dim tss As New ToolStripSeparator
        Me.cmEditor.Items.Add(tss)

        For Each tn As TreeNode In tvRoomScripts.Nodes
            ' Items.Add(String) creates a ToolStripMenuItem, which is why the cast to
            ' ToolStripDropDownItem succeeds.
            Dim tsht As ToolStripDropDownItem = DirectCast(cmEditor.Items.Add(tn.Text), ToolStripDropDownItem)
            For Each tng As TreeNode In tn.Nodes
                Dim tsh As ToolStripMenuItem = DirectCast(tsht.DropDownItems.Add(tng.Text), ToolStripMenuItem)
                tsh.Tag = tng.Tag
                AddHandler tsh.Click, AddressOf GUIDToolStripMenuItem_Click
            Next
            ' Categories without scripts stay in the menu but are hidden.
            If tsht.DropDownItems.Count = 0 Then tsht.Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Adds one category whose children show each roomHint's Title and carry its rhGUID as Tag. A
    ''' category always gets image 0 when the index is not negative; the children get the index
    ''' passed in. tv.Sort reorders the whole tree by text, so categories appear alphabetically
    ''' rather than in call order.
    ''' </summary>
    Private Shared Sub addTvNodesAdvanced(tv As TreeView, vCategory As String, categoryImageIndex As Integer, lsRoomHint As List(Of roomHint))
        Dim tnCategory As New TreeNode(vCategory)
        If categoryImageIndex > -1 Then
            tnCategory.ImageIndex = 0
            tnCategory.SelectedImageIndex = 0
        End If
        tv.Nodes.Add(tnCategory)

        For Each rhItem As roomHint In lsRoomHint
            Dim tn As New TreeNode(rhItem.Title)
            tn.Tag = rhItem.rhGUID
            tn.ImageIndex = categoryImageIndex
            tn.SelectedImageIndex = tn.ImageIndex
            tnCategory.Nodes.Add(tn)
        Next

        tv.Sort()
    End Sub
    ''' <summary>
    ''' Adds one category listing top-level files in vPath that match vFilter. A file is skipped
    ''' when its upper-cased extension is in exclusionFilters. A non-empty inclusionFilters
    ''' overrides that and keeps only listed extensions. Example: inclusion "*.mp3;*.wav" keeps
    ''' "Intro.wav" and skips "map.jpg". settings.xml and files without an extension are always
    ''' skipped.
    ''' </summary>
    Private Shared Sub addTvNodes(tv As TreeView, vCategory As String, categoryImageIndex As Integer, vPath As String, vFilter As String,
                                  Optional exclusionFilters As String = "",
                                  Optional inclusionFilters As String = "", Optional newKey As String = "")
        Dim tnCategory As New TreeNode(vCategory)
        If categoryImageIndex > -1 Then
            tnCategory.ImageIndex = 0
            tnCategory.SelectedImageIndex = 0
            ' The Name is only set when the category also gets an image, i.e. when
            ' categoryImageIndex is not negative.
            If newKey <> "" Then tnCategory.Name = newKey
        End If
        tv.Nodes.Add(tnCategory)

        Dim vScriptScenes() As String = IO.Directory.GetFiles(vPath, vFilter, IO.SearchOption.TopDirectoryOnly)
        For Each vScript As String In vScriptScenes
            Dim vScriptSaved As String = IO.Path.GetFileName(vScript)
            Dim vScriptDescription As String = vScriptSaved
            Dim vScriptSkip As Boolean = False

            If exclusionFilters <> "" Then
                Dim FilterArray As String() = exclusionFilters.Split(";"c)
                ' Entries must already be upper case with a leading dot and no asterisk, as
                ' fillResources prepares them.
                If FilterArray.Contains(IO.Path.GetExtension(vScriptSaved).ToUpper) Then
                    vScriptSkip = True
                End If
            End If
            If inclusionFilters <> "" Then
                ' Repeating this for every file changes nothing after the first pass, since the
                ' asterisks are gone and the text is already upper case.
                inclusionFilters = inclusionFilters.Replace("*", "").ToUpper()
                Dim FilterArray As String() = inclusionFilters.Split(";"c)
                If FilterArray.Contains(IO.Path.GetExtension(vScriptSaved).ToUpper) Then
                    vScriptSkip = False
                Else
                    vScriptSkip = True
                End If
            End If
            If vScriptSaved.ToUpper = "SETTINGS.XML" Then
                vScriptSkip = True
            End If
            ' Path.GetExtension returns an empty string for names without a dot extension.
            If IO.Path.GetExtension(vScriptSaved) = "" Then
                vScriptSkip = True
            End If
            If Not vScriptSkip Then
                Dim tnScript As New TreeNode(vScriptDescription)
                ' Only the bare file name is stored; callers prepend CurrentRoomPath when they
                ' need the full path.
                tnScript.Tag = vScriptSaved
                tnScript.ImageIndex = categoryImageIndex
                tnScript.SelectedImageIndex = categoryImageIndex
                tnCategory.Nodes.Add(tnScript)
            End If
        Next

        tv.Sort()
    End Sub
    Private Sub tvRoomScripts_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvRoomScripts.AfterSelect
        saveSwitchFile(e.Node)
    End Sub
    ''' <summary>
    ''' Persists the room config, then resolves pending edits of the node that was open: its
    ''' asterisk is removed and the user is asked to save, Yes writing the editor as UTF-8. Either
    ''' way the editor is cleared and currentNode becomes the open node. A category or a missing
    ''' file disables editing; otherwise the file is read in. Used for selection, the Save button,
    ''' closing and before any hand-off.
    ''' </summary>
    Private Sub saveSwitchFile(currentNode As TreeNode)
        Dim vFilename As String

        localRoomSingleton.saveRoomConfig()
        If hasChanges And previousNode IsNot Nothing Then
            ' Replace removes every asterisk in the text, not just the trailing marker.
            previousNode.Text = previousNode.Text.Replace("*", "")
            If MessageBox.Show("Save changes to " + previousNode.Text, "Save changes",
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim vSaveFile As String = localRoomSingleton.Current().CurrentRoomPath() + previousNode.Tag
                ' The target comes from previousNode.Tag, the script that was being edited, not
                ' from the node being switched to.
                Me.tbEditor.SaveToFile(vSaveFile, System.Text.Encoding.UTF8)
            End If
            hasChanges = False
        End If
        ' Clearing raises TextChanged, which only restyles here because the editor normally lacks
        ' focus when a node or button is clicked.
        Me.tbEditor.Text = ""
        Me.lOpenFile.Text = ""
        Me.lblGUID.Text = $"GUID: {"(n/a)"}"
        Me.lblGUID.Tag = ""
        previousNode = currentNode

        If scriptEditorHelpers.categorySelected(Me.tvRoomScripts) Then
            previousNode = Nothing
            Me.tbEditor.Enabled = False
            Me.btnSaveScript.Enabled = False
            Exit Sub
        End If

        ' For General scripts the Tag is a file name, and for the others a GUID, so roomHint
        ' scripts live in files named by their GUID. When GetRhWithGUID yields Nothing, as
        ' expected for General file names, the label falls back to the Tag.
        vFilename = localRoomSingleton.Current().CurrentRoomPath() + currentNode.Tag
        Dim rh As roomHint = localRoomSingleton.Current().GetRhWithGUID(currentNode.Tag)
        If rh IsNot Nothing Then
            Me.lOpenFile.Text = $"{rh.Name}"
            Me.lblGUID.Text = $"GUID: {rh.rhGUID}"
            Me.lblGUID.Tag = rh.rhGUID
        Else
            Me.lOpenFile.Text = $"{currentNode.Tag}"
            Me.lblGUID.Text = $"GUID: {"(n/a)"}"
            Me.lblGUID.Tag = ""
        End If

        ' With no file, previousNode is reset so the next switch offers no save and TextChanged
        ' records no edits.
        If Not IO.File.Exists(vFilename) Then
            Me.tbEditor.Enabled = False
            Me.btnSaveScript.Enabled = False
            previousNode = Nothing
        Else
            Me.tbEditor.Enabled = True
            Me.btnSaveScript.Enabled = True
            Dim vReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(vFilename)

            Dim sLine As String = ""
            Try
                ' Every line, including the last, gets vbCrLf appended. A file holding "a" and "b"
                ' loads as "a" CRLF "b" CRLF, so a save writes a final line break. Each append
                ' raises TextChanged.
                Do
                    sLine = vReader.ReadLine()
                    If sLine IsNot Nothing Then
                        Me.tbEditor.Text = Me.tbEditor.Text & sLine & vbCrLf
                    End If
                Loop Until sLine Is Nothing

                Me.tbEditor.GoEnd()
            Catch ex As Exception
                ' sLine still holds the last line read before the failure, which the log includes.
                logUtils.Current.log($"File corrupt {vFilename}" & vbCrLf & $"Error on line: {sLine}" & vbCrLf & "Error: " & ex.Message & vbCrLf & "Inner: " & ex.InnerException?.Message, True)
            Finally
                ' The reader is closed on both success and failure.
                vReader.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adding a script hands off to a new instance in wizard mode rather than creating it here.
    ''' </summary>
    Private Sub btnAddScript_Click(sender As Object, e As EventArgs) Handles btnAddScript.Click
        OpenWizardMode(True)
    End Sub
    ''' <summary>
    ''' Selecting the found node raises AfterSelect, so the switch runs through saveSwitchFile. An
    ''' empty GUID is ignored.
    ''' </summary>
    Private Sub selectNode(rhGUID As String)
        If rhGUID <> "" Then
            Dim nodeRoomScript As TreeNode = searchNode(Me.tvRoomScripts, rhGUID)
            If nodeRoomScript IsNot Nothing Then
                Me.tvRoomScripts.SelectedNode = nodeRoomScript
                nodeRoomScript.EnsureVisible()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Searches only two levels, categories and their direct children, and returns the first child
    ''' whose Tag equals searchText through a late-bound comparison.
    ''' </summary>
    Private Function searchNode(tv As TreeView, searchText As String) As TreeNode
        For Each tn As TreeNode In tv.Nodes
            For Each tng As TreeNode In tn.Nodes
                If tng.Tag = searchText Then
                    Return tng
                End If
            Next
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Passing the node that is already open makes saveSwitchFile prompt for pending edits and then
    ''' reload the file from disk. Answering No discards the edits and restores the saved text.
    ''' </summary>
    Private Sub btnSaveScript_Click(sender As Object, e As EventArgs) Handles btnSaveScript.Click
        saveSwitchFile(Me.tvRoomScripts.SelectedNode)

    End Sub
    Private Sub btnRemoveScript_Click(sender As Object, e As EventArgs) Handles btnRemoveScript.Click
        removeScript()
    End Sub
    ''' <summary>
    ''' Deletes a non-General script after confirmation. Editor state is reset before
    ''' removeHintWithGUID so no later saveSwitchFile offers to save the removed script, then the
    ''' tree is rebuilt. Any exception is logged instead of reaching the user.
    ''' </summary>
    Private Sub removeScript()
        Try
            If scriptEditorHelpers.categorySelected(Me.tvRoomScripts) Then Exit Sub
            If Me.tvRoomScripts.SelectedNode.Parent Is Nothing Then Exit Sub
            Dim msCaption As String = "Delete script"
            If Me.tvRoomScripts.SelectedNode.Parent.Text = "General" Then
                MessageBox.Show("Can't delete a general script.", msCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show($"Delete script {Me.tvRoomScripts.SelectedNode.Text}", msCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.hasChanges = False
                Me.savedToZIPfile = False
                Me.previousNode = Nothing
                Me.tbEditor.Text = ""
                localRoomSingleton.Current().removeHintWithGUID(CStr(Me.tvRoomScripts.SelectedNode.Tag), True)
                fillTvRoomScripts()
            End If
        Catch ex As Exception
            logUtils.Current.log($"An unknown error occured while trying to delete a file ({ex.Message})", True)
        End Try
    End Sub
    ''' <summary>
    ''' Renames a non-General script's roomHint. InputBox returns an empty string on Cancel, so
    ''' Cancel and a blank name both abort. The tree is rebuilt even when no roomHint matches the
    ''' tag.
    ''' </summary>
    Private Sub renameScript()
        If scriptEditorHelpers.categorySelected(Me.tvRoomScripts) Then Exit Sub
        If Me.tvRoomScripts.SelectedNode.Parent Is Nothing Then Exit Sub
        Dim msCaption As String = "Rename script"
        If Me.tvRoomScripts.SelectedNode.Parent.Text = "General" Then
            MessageBox.Show("Can't rename a general script.", msCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim rh As roomHint = localRoomSingleton.Current().GetRhWithGUID(Me.tvRoomScripts.SelectedNode.Tag)
        If rh IsNot Nothing Then

            Dim NewName As String = InputBox($"Rename script {rh.Name}", msCaption, rh.Name)
            If NewName = "" Then Exit Sub

            ' Invalid file name characters are stripped before renameRoomHint receives the name.
            NewName = formatUtils.stripInvalidFilenameChars(NewName)

            localRoomSingleton.Current().renameRoomHint(rh, NewName)
        End If
        fillTvRoomScripts()
    End Sub
    Private Sub tsmNewScript_Click(sender As Object, e As EventArgs) Handles tsmNewScript.Click
        OpenWizardMode(True)
    End Sub
    Private Sub tsmDeleteScript_Click(sender As Object, e As EventArgs) Handles tsmDeleteScript.Click
        removeScript()
    End Sub
    ''' <summary>
    ''' Finds the General category through the Name set by newKey. With no General script file the
    ''' room is treated as not set up: CreateNewRoom runs and False makes fillTvRoomScripts close
    ''' the form.
    ''' </summary>
    Private Function checkRoomFile() As Boolean
        If tvRoomScripts.Nodes("General").Nodes.Count < 1 Then
            CreateNewRoom(False)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Flushes pending edits, chooses the startup switch (the new-script variant when requested),
    ''' sets closingForExit so the Closed handler doesn't call StartRoom again, and starts with the
    ''' current slot.
    ''' </summary>
    Private Sub CreateNewRoom(AddNewScript As Boolean)
        saveSwitchFile(tvRoomScripts.SelectedNode)

        Dim vStartupParameters As String = "/ROOMEDITOR"
        If AddNewScript Then vStartupParameters = "/ROOMEDITORNEWSCRIPT"
        closingForExit = True
        FileUtils.StartRoom(vStartupParameters, startupParametersSingleton.Current.Slot, True)
    End Sub
    ''' <summary>
    ''' Asks for a name, then minutes and seconds. Cancel or a blank name returns Nothing, and so
    ''' does a non-numeric entry. Seconds are clamped to 0..59. Example: "1" and "30" give
    ''' TimedTrigger 1 and TimedTriggerSeconds 30, while "75" seconds becomes 59.
    ''' </summary>
    Private Function CreateNewRoomFileTimedScript() As String
        Dim vActionName As String = InputBox("Please enter a name for this new timed event script.", "New timed event script", "Untitled timed event")
        If vActionName = "" Then Return Nothing
        Dim vMinutes As String = InputBox("New event occors when timer reaches n MINUTES...", "New timed event", "1")
        If Not IsNumeric(vMinutes) Then
            MessageBox.Show("You must enter a numeric value.", "New timed event (minutes)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        Dim vSeconds As String = InputBox("... and n SECONDS (0-59)", "New timed event", "0")
        If Not IsNumeric(vSeconds) Then
            MessageBox.Show("You must enter a numeric value.", "New timed event (seconds)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        ' Comparing a String with a number converts the string to Double, and assigning 0 or 59
        ' stores the string form; the Integer parameter converts it back.
        If vSeconds < 0 Then vSeconds = 0
        If vSeconds > 59 Then vSeconds = 59

        Return createXMLandFile(vActionName, RoomHintTriggerTypes.Timed, vMinutes, vSeconds)
    End Function
    ''' <summary>
    ''' Creates a roomHint with trigger type None, named from the InputBox.
    ''' </summary>
    Private Function CreateNewRoomFileActionScript() As String
        Dim vActionName As String = InputBox("Please enter a name for this new script.", "New script", "Untitled script")
        Return createXMLandFile(vActionName, RoomHintTriggerTypes.None)
    End Function
    Private Function CreateNewRoomFileManualScript() As String
        Dim vActionName As String = InputBox("Please enter a name for this new clue script.", "New clue script", "Untitled clue")
        Return createXMLandFile(vActionName, RoomHintTriggerTypes.Manual)
    End Function
    ''' <summary>
    ''' Builds a roomHint of the given trigger type. Clues start with StrikeThroughClues on, and
    ''' timed hints store minutes and seconds. The hint is added to the room template, its script
    ''' file is generated from an empty line list, and the config is saved. Returns the rhGUID, the
    ''' same key used for the file.
    ''' </summary>
    Private Function createXMLandFile(actionName As String, tt As RoomHintTriggerTypes, Optional minutes As Integer = 0,
                                     Optional seconds As Integer = 0) As String

        Dim el As New roomHint
        el.Name = actionName
        el.TriggerType = tt
        If el.TriggerType = RoomHintTriggerTypes.Manual Then el.StrikeThroughClues = True
        If el.TriggerType = RoomHintTriggerTypes.Timed Then
            el.TimedTrigger = minutes
            el.TimedTriggerSeconds = seconds
        End If
        localRoomSingleton.Current().RoomTemplate.roomHints.Add(el)
        FileUtils.RegenerateFile(el.rhGUID, New List(Of String), False)

        localRoomSingleton.saveRoomConfig()

        Return el.rhGUID
    End Function
    ''' <summary>
    ''' A function node's Tag holds its ScriptFunction, whose SampleCode and Summary fill the help
    ''' box. Selecting a category clears it.
    ''' </summary>
    Private Sub tvFunctions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFunctions.AfterSelect
        If scriptEditorHelpers.categorySelected(Me.tvFunctions) Then
            Me.lblFunction.Text = ""
            Me.tbSummary.Text = ""
        Else
            If Me.tvFunctions.SelectedNode.Tag IsNot Nothing Then
                Dim SelectedFunction As ScriptFunction = CType(Me.tvFunctions.SelectedNode.Tag, ScriptFunction)
                Me.lblFunction.Text = SelectedFunction.FunctionName
                Me.tbSummary.Text = "Definition: " & vbCrLf &
                    SelectedFunction.SampleCode & vbCrLf & vbCrLf &
                    "Summary: " & vbCrLf &
                    SelectedFunction.Summary & vbCrLf & vbCrLf
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts the function's Syntax on a new line at the caret. Nothing happens unless a script is
    ''' loaded, i.e. previousNode is set.
    ''' </summary>
    Private Sub tvFunctions_DoubleClick(sender As Object, e As EventArgs) Handles tvFunctions.DoubleClick
        If scriptEditorHelpers.categorySelected(Me.tvFunctions) Then Exit Sub
        If previousNode Is Nothing Then
            'nessuna tabella selezionata nella parte sinistra
            Exit Sub
        End If
        If Me.tvFunctions.SelectedNode.Tag IsNot Nothing Then
            Dim SelectedFunction As ScriptFunction = CType(Me.tvFunctions.SelectedNode.Tag, ScriptFunction)
            Me.tbEditor.SelectedText = vbCrLf & SelectedFunction.Syntax
            somethingChanged()
        End If
    End Sub
    ''' <summary>
    ''' Restyles only the changed range: the five styles are cleared, then reapplied by regex. Text
    ''' in braces turns purple, quoted text maroon, "//" to line end green, ":autogen:" to line end
    ''' gray, and message type names blue. Only typing while the editor has focus counts as an edit.
    ''' </summary>
    Private Sub tbEditor_TextChanged(sender As Object, e As TextChangedEventArgs) Handles tbEditor.TextChanged
        Dim vRange As Range = e.ChangedRange
        vRange.ClearStyle(PurpleStyle)
        vRange.ClearStyle(MaroonStyle)
        vRange.ClearStyle(GreenStyle)
        vRange.ClearStyle(GrayStyle)
        vRange.ClearStyle(BlueStyle)
        ' The lazy pattern stops at the first closing brace, so "{a} {b}" styles two separate
        ' spans.
        vRange.SetStyle(PurpleStyle, "{(.*?)}", RegexOptions.IgnoreCase)
        vRange.SetStyle(MaroonStyle, Chr(34) & "(.*?)" & Chr(34), RegexOptions.IgnoreCase)
        ' Multiline makes $ match at each line end, so a comment colors only to the end of its own
        ' line.
        vRange.SetStyle(GreenStyle, "//.*$", RegexOptions.Multiline)
        vRange.SetStyle(GrayStyle, ":autogen:.*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)

        ' Each enum name except umtUnknown has "umt" removed (case-sensitive) and is used as a
        ' regex, so umtX highlights X wherever it appears, including inside longer words.
        Dim vValues As Array = System.Enum.GetNames(GetType(ersMessageTypes))
        For Each ersMT As String In vValues
            If ersMT.ToUpper <> "UMTUNKNOWN" Then
                Dim vCaption As String = ersMT.Replace("umt", "")
                vRange.SetStyle(BlueStyle, vCaption, RegexOptions.IgnoreCase)
            End If
        Next
        vRange = Nothing
        ' Only edits made in the editor itself count as changes; loading a script does not.
        If tbEditor.Focused AndAlso previousNode IsNot Nothing AndAlso Not scriptEditorHelpers.categorySelected(Me.tvRoomScripts) Then
            somethingChanged()
        End If
    End Sub
    ''' <summary>
    ''' With a category selected, clearing previousNode keeps typed keys from being recorded as
    ''' edits of a script.
    ''' </summary>
    Private Sub tbEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles tbEditor.KeyDown
        If scriptEditorHelpers.categorySelected(Me.tvRoomScripts) Then
            previousNode = Nothing
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Acts only on the first change: it sets both flags, marks the room as not exported and
    ''' appends "*" to the selected script node. Example: "Intro" becomes "Intro*", and
    ''' saveSwitchFile strips it again. Callers must ensure a node is selected.
    ''' </summary>
    Private Sub somethingChanged()
        If Not hasChanges Then
            hasExitChanges = True
            hasChanges = True
            Me.tvRoomScripts.SelectedNode.Text = Me.tvRoomScripts.SelectedNode.Text & "*"
            savedToZIPfile = False
        End If
    End Sub
    Private Sub btnExportRoom_Click(sender As Object, e As EventArgs) Handles btnExportRoom.Click
        ExportRoom()
    End Sub
    ''' <summary>
    ''' Optionally flushes pending edits, then exports through FileUtils.SaveRoom. savedToZIPfile is
    ''' only set when the export reports success.
    ''' </summary>
    Private Function ExportRoom(Optional doSaveFilesFirst As Boolean = True) As Boolean
        If doSaveFilesFirst Then
            saveSwitchFile(Me.tvRoomScripts.SelectedNode)
        End If
        If FileUtils.SaveRoom() Then
            savedToZIPfile = True
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' After the import the trees are rebuilt and the room counts as saved, through resetScreen.
    ''' </summary>
    Private Sub btnImportRoom_Click(sender As Object, e As EventArgs) Handles btnImportRoom.Click
        FileUtils.GetBaseRoomsPath()
        FileUtils.ImportRoom()
        resetScreen()
    End Sub
    ''' <summary>
    ''' Reloads every tree and marks the room as exported but changed for exit.
    ''' </summary>
    Private Sub resetScreen()
        reLoad()
        savedToZIPfile = True
        hasExitChanges = True
    End Sub
    ''' <summary>
    ''' The trees are rebuilt only when DeleteRoom reports that every file went.
    ''' </summary>
    Private Sub btnDeleteRoom_Click(sender As Object, e As EventArgs)
        If DeleteRoom() Then
            reLoad()
        End If
    End Sub
    ''' <summary>
    ''' Shared so other forms can call it. After confirmation it deletes every file in the room
    ''' folder and its subfolders; folders themselves stay. The first file that can't be deleted
    ''' stops the loop with a message and returns False, leaving files deleted so far gone. The
    ''' folder is created first so GetFiles doesn't throw.
    ''' </summary>
    Public Shared Function DeleteRoom() As Boolean
        If MessageBox.Show("Current room files will be LOST! Consider exporting this room first. Continue?",
                           "Import room", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
            Return False
        End If
        If Not System.IO.Directory.Exists(localRoomSingleton.Current().CurrentRoomPath()) Then
            System.IO.Directory.CreateDirectory(localRoomSingleton.Current().CurrentRoomPath())
        End If

        For Each vFile As String In My.Computer.FileSystem.GetFiles(
                           localRoomSingleton.Current().CurrentRoomPath(), FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            Try
                System.IO.File.Delete(vFile)
            Catch ex As Exception
                MessageBox.Show($"Error while deleting room files.{vbCrLf}" &
                                $"File {vFile} in use, in folder {localRoomSingleton.Current().CurrentRoomPath()}{vbCrLf}" &
                                "Please close this application, remove the files manually and restart.",
                                "Delete room", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        Next

        Return True
    End Function
    Private Sub formScriptEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F1 Then
            FileUtils.LoadHelpFile()
        End If
    End Sub
    ''' <summary>
    ''' Links in the help box open through the shell's default handler.
    ''' </summary>
    Private Sub tbSummary_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles tbSummary.LinkClicked
        Process.Start(e.LinkText)
    End Sub
    Private Sub btnEditor_Click(sender As Object, e As EventArgs) Handles btnRoomEditor.Click
        OpenWizardMode(False)
    End Sub
    ''' <summary>
    ''' Stamps an unversioned room as v41 and saves the config before handing off, then exits this
    ''' instance.
    ''' </summary>
    Private Sub OpenWizardMode(AddNewScript As Boolean)
        If localRoomSingleton.Current().SavedVersion = ERSVersions.vUnknown Then
            localRoomSingleton.Current().SavedVersion = ERSVersions.v41
            localRoomSingleton.saveRoomConfig()
        End If

        CreateNewRoom(AddNewScript)
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Flushes pending edits, then starts the room with the debug switch and the current slot.
    ''' </summary>
    Private Sub btnPlayRoom_Click(sender As Object, e As EventArgs) Handles btnPlayRoom.Click
        saveSwitchFile(tvRoomScripts.SelectedNode)

        Dim vStartupParameters As String = "/DEBUG"
        FileUtils.StartRoom(vStartupParameters, startupParametersSingleton.Current.Slot, False)
    End Sub
    Private Sub tsmRenameScript_Click(sender As Object, e As EventArgs) Handles tsmRenameScript.Click
        renameScript()
    End Sub
    ''' <summary>
    ''' Flushes edits before the modal settings dialog, disposes it afterwards and rebuilds the
    ''' trees with resetScreen.
    ''' </summary>
    Private Sub btnConfiguration_Click(sender As Object, e As EventArgs) Handles btnConfiguration.Click
        saveSwitchFile(tvRoomScripts.SelectedNode)

        Dim roomSettings As New formConfigurationRoom()
        roomSettings.ShowDialog()
        roomSettings.Dispose()
        resetScreen()
    End Sub
    ''' <summary>
    ''' Stamps the version as OpenWizardMode does and flushes edits. closingForExit keeps the Closed
    ''' handler from calling StartRoom a second time.
    ''' </summary>
    Private Sub btnMainMenu_Click(sender As Object, e As EventArgs) Handles btnMainMenu.Click
        If localRoomSingleton.Current().SavedVersion = ERSVersions.vUnknown Then
            localRoomSingleton.Current().SavedVersion = ERSVersions.v41
            localRoomSingleton.saveRoomConfig()
        End If

        saveSwitchFile(tvRoomScripts.SelectedNode)
        closingForExit = True
        FileUtils.StartRoom("", "", True)
        Application.Exit()
    End Sub
    ''' <summary>
    ''' StartRoom with empty parameters runs only when no hand-off already called it; the
    ''' application exits in both cases.
    ''' </summary>
    Private Sub formScriptEditor_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If Not closingForExit Then FileUtils.StartRoom("", "", True)
        Application.Exit()
    End Sub
    ''' <summary>
    ''' The Tag holds the open roomHint's GUID, or an empty string, so nothing is copied for General
    ''' scripts or categories.
    ''' </summary>
    Private Sub btnCopyGUID_Click(sender As Object, e As EventArgs) Handles btnCopyGUID.Click
        If lblGUID.Tag <> "" Then
            Clipboard.SetText(lblGUID.Tag)
        End If
    End Sub
    Private Sub lblGUID_DoubleClick(sender As Object, e As EventArgs) Handles lblGUID.DoubleClick
        If lblGUID.Tag <> "" Then
            Clipboard.SetText(lblGUID.Tag)
        End If
    End Sub
    ''' <summary>
    ''' Shared handler for the context menu items built in fillEditorContextMenu. It inserts the
    ''' item's Tag at the caret and records the edit.
    ''' </summary>
    Private Sub GUIDToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim tsh As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        tbEditor.SelectedText = tsh.Tag
        somethingChanged()
    End Sub
    ''' <summary>
    ''' Only lines containing "{" get a tooltip: the line with known GUIDs replaced by their names.
    ''' Other lines get empty tooltip text.
    ''' </summary>
    Private Sub tbEditor_ToolTipNeeded(sender As Object, e As ToolTipNeededEventArgs) Handles tbEditor.ToolTipNeeded
        e.ToolTipText = ""
        Dim lineIndex As Integer = e.Place.iLine
        Dim lineText As String = CType(sender, FastColoredTextBox).GetLineText(lineIndex)

        If lineText.Contains("{") Then
            e.ToolTipText = translateLineGuids(lineText)
        End If
    End Sub
    ''' <summary>
    ''' Loops over a ToList snapshot of roomHints and replaces every occurrence of each rhGUID with
    ''' its Name. Example: "{&lt;guid of Intro&gt;}" becomes "{Intro}". Text that matches no GUID is
    ''' returned unchanged.
    ''' </summary>
    Private Function translateLineGuids(lt As String) As String
        With localRoomSingleton.Current()
            For Each rh As roomHint In .RoomTemplate.roomHints.ToList
                If lt.Contains(rh.rhGUID) Then
                    lt = lt.Replace(rh.rhGUID, rh.Name)
                End If
            Next
        End With
        Return lt
    End Function
End Class
