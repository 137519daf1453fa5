' Event handlers and helpers for the wizard's media, location, home-automation and script-editor
' parts. Browse and delete buttons fill or clear file-path text boxes, and refresh the image
' previews where the path is an image. The location button opens a formClient preview that edits
' the scene layout objects, which are copied back only when that dialog returns OK. Opening the
' script tab either rebuilds the script, by setting RebuildAndRestartMyself and returning OK, or
' loads the room script file into tbEditor. The editor's TextChanged, tooltip and context-menu
' handlers then highlight the text, translate GUIDs into names and insert GUIDs or function
' syntax.
Imports System.Text.RegularExpressions
Imports FastColoredTextBoxNS
Imports ZWaveLib

Partial Public Class formActionWizard2
    Inherits System.Windows.Forms.Form

    Private Sub btnEmPrintBrowse_Click(sender As Object, e As EventArgs) Handles btnEmPrintBrowse.Click

        ' The path is accepted only if the chosen file exists; the shared initial directory then
        ' moves to that file's folder.
        If odfPrintFile.ShowDialog() = DialogResult.OK Then
            If System.IO.File.Exists(odfPrintFile.FileName) Then
                ofdSetInitialDirectories(System.IO.Path.GetDirectoryName(odfPrintFile.FileName))
                tbEmPrint.Text = odfPrintFile.FileName
            End If
        End If

    End Sub

    Private Sub btnSceneVideoBrowse_Click(sender As Object, e As EventArgs) Handles btnSceneVideoBrowse.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            If System.IO.File.Exists(ofdVideo.FileName) Then
                ofdSetInitialDirectories(System.IO.Path.GetDirectoryName(ofdVideo.FileName))
                tbSceneVideo.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    Private Sub loadBackgroundImages()
        ' Both previews are redrawn from their text boxes, so the delete handlers call this after
        ' clearing a path.
        graphicsUtils.peviewImage(pbSceneBackgroundPreview, tbSceneBackground.Text)
        graphicsUtils.peviewImage(pbSceneImagePreview, tbSceneImage.Text)
    End Sub

    Private Sub btnSceneAudioPreview_Click(sender As Object, e As EventArgs) Handles btnSceneAudioPreview.Click
        AudioPreview(tbSceneAudio.Text, nSceneAudioVolume.Value)
    End Sub

    ''' <summary>
    ''' Plays audioFileName once at audioVolume, or stops a sound that is already playing, so one
    ''' button works as a play/stop toggle.
    ''' </summary>
    Private Sub AudioPreview(ByVal audioFileName As String, ByVal audioVolume As Decimal)

        ' a sinlge file named in a ',' list may be playing
        If mediaUtils.stopSingleSoundsPlaying() Then
            ' A click that stopped a sound does not also start a new one.
            Exit Sub
        End If

        ' then check if relative or absolute path was used

        If Not IO.File.Exists(audioFileName) Then audioFileName = localRoomSingleton.Current().CurrentRoomPath() & audioFileName

        ' A name that is not found as given is concatenated straight after CurrentRoomPath(), so
        ' it is treated as relative to the room folder; it must be found in one of the two forms
        ' or a warning is shown.
        If IO.File.Exists(audioFileName) Then
            Dim audioSettings As String
            ' Path and volume are joined with ';', e.g. "intro.wav" at volume 50 gives "<room
            ' path>intro.wav;50".
            audioSettings = $"{audioFileName}{";"c}{audioVolume}"
            mediaUtils.PlayBackgroundSoundFileOnce(audioSettings, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub pbPreviewImage_Click(sender As Object, e As EventArgs) Handles pbSceneBackgroundPreview.Click,
                                                                            pbSceneImagePreview.Click
        Dim pb As PictureBox = sender
        Dim thumbfile As String = pb.Tag
        ' The path held in the picture box's Tag is opened with FileUtils.Shell only when it is
        ' non-empty and the file exists.
        If thumbfile <> "" Then If IO.File.Exists(thumbfile) Then FileUtils.Shell(thumbfile)
    End Sub

    Private Sub btnSceneBackgroundDelete_Click(sender As Object, e As EventArgs) Handles btnSceneBackgroundDelete.Click
        FileUtils.ClearFileFromTextbox(tbSceneBackground)
        loadBackgroundImages()
    End Sub

    Private Sub btnSceneAudioDelete_Click(sender As Object, e As EventArgs) Handles btnSceneAudioDelete.Click
        FileUtils.ClearFileFromTextbox(tbSceneAudio)
    End Sub

    Private Sub btnSceneImageDelete_Click(sender As Object, e As EventArgs) Handles btnSceneImageDelete.Click
        FileUtils.ClearFileFromTextbox(tbSceneImage)
        loadBackgroundImages()
    End Sub

    Private Sub btnEmPrintDelete_Click(sender As Object, e As EventArgs) Handles btnEmPrintDelete.Click
        FileUtils.ClearFileFromTextbox(tbEmPrint)
    End Sub

    Private Sub btnSceneVideoDelete_Click(sender As Object, e As EventArgs) Handles btnSceneVideoDelete.Click
        FileUtils.ClearFileFromTextbox(tbSceneVideo)
    End Sub

    ''' <summary>
    ''' Binds cb to a "(no action)" entry with key "" followed by every hint that is not a
    ''' clue-counter script, ordered by name, with the GUID as value and the name as display text.
    ''' </summary>
    Private Sub fillComboWithScripts(ByVal cb As System.Windows.Forms.ComboBox)

        cb.Items.Clear()
        Dim cbSource As New Dictionary(Of String, String)
        cbSource.Add("", "(no action)")

        For Each rh As roomHint In localRoomSingleton.Current().RoomTemplate.roomHints.OrderBy(Function(x) x.Name)
            ' The dictionary key is the GUID, so two hints with the same GUID, or a GUID of "",
            ' would make Add throw.
            If Not rh.ClueCounterScript Then cbSource.Add(rh.rhGUID, rh.Name)
        Next

        cb.DataSource = New BindingSource(cbSource, Nothing)
        cb.DisplayMember = "Value"
        cb.ValueMember = "Key"
        ' Index 0 is the "(no action)" entry, which the clear button also selects.
        cb.SelectedIndex = 0

    End Sub

    Private Sub bClearFollowUpAction_Click(sender As Object, e As EventArgs) Handles btnFollowUpActionDelete.Click

        cbFollowUpAction.SelectedIndex = 0

    End Sub

    Private Sub btnSetLocations_Click(sender As Object, e As EventArgs) Handles btnFollowUpSubtimerLocation.Click
        popupLocationForm()
    End Sub

    ''' <summary>
    ''' Hands the current scene settings to a formClient preview and copies the edited layout
    ''' objects back when it returns OK.
    ''' </summary>
    Private Sub popupLocationForm()

        ' Font data is saved first so SceneFont and the layout objects passed below match the
        ' controls.
        saveFontDatas()
        Dim fClient As New formClient(radPreviewMode.ActionWizard)
        fClient.SceneBackground = tbSceneBackground.Text
        fClient.PreviewSceneImage = tbSceneImage.Text
        fClient.previewSceneVideo = tbSceneVideo.Text
        fClient.doSceneFont = cbSceneFont.Checked

        fClient.SceneFont = SceneFont
        fClient.SceneHeaderObject = SceneHeaderObject
        fClient.SceneTimerObject = SceneTimerObject
        fClient.SceneMessageObject = SceneMessageObject
        fClient.SceneVideoObject = SceneVideoObject
        fClient.FollowUpSubtimerObject = FollowUpSubtimerObject
        fClient.SceneImageObject = SceneImageObject

        Me.Hide()
        ' The wizard stays hidden while the preview dialog is open and is shown again whatever the
        ' result.
        If fClient.ShowDialog() = DialogResult.OK Then
            SceneHeaderObject = fClient.SceneHeaderObject
            SceneTimerObject = fClient.SceneTimerObject
            SceneMessageObject = fClient.SceneMessageObject
            SceneVideoObject = fClient.SceneVideoObject
            FollowUpSubtimerObject = fClient.FollowUpSubtimerObject
            SceneImageObject = fClient.SceneImageObject

            ' An empty ForeColor clears the colour picker; a string that cannot be converted gives
            ' Color.Transparent.
            If SceneHeaderObject.ForeColor <> "" Then
                cpSceneHeaderColor.SelectedColor = utils.ConvertStringToColor(SceneHeaderObject.ForeColor, Color.Transparent)
            Else
                cpSceneHeaderColor.SelectedColor = Nothing
            End If
            If SceneMessageObject.ForeColor <> "" Then
                cpSceneMessageColor.SelectedColor = utils.ConvertStringToColor(SceneMessageObject.ForeColor, Color.Transparent)
            Else
                cpSceneMessageColor.SelectedColor = Nothing
            End If
            If FollowUpSubtimerObject.ForeColor <> "" Then
                cpFollowUpSubtimerFontcolor.SelectedColor = utils.ConvertStringToColor(FollowUpSubtimerObject.ForeColor, Color.Transparent)
            Else
                cpFollowUpSubtimerFontcolor.SelectedColor = Nothing
            End If
            loadFontDatas()
            ' Marks that the locations were changed in the preview.
            cbChangeLocations.Checked = True
        End If

        fClient.Dispose()
        MyBase.Show()

    End Sub

    ''' <summary>
    ''' Enables or disables every home-automation control together, and fills the sensor and action
    ''' lists only when enabling.
    ''' </summary>
    Private Sub openHAMControls(ByVal enableHam As Boolean)
        cHAMSensor.Enabled = enableHam
        cHAMSensorType.Enabled = enableHam
        bClearHAMSensor.Enabled = enableHam

        cbEmHomeAutomationAction.Enabled = enableHam
        cbEmHomeAutomationActionType.Enabled = enableHam
        btnEmHomeAutomationDelete.Enabled = enableHam
        lHam1.Enabled = enableHam
        rbHAM.Enabled = enableHam

        If enableHam Then
            fillHAMCombo(cHAMSensor, "")
            fillHAMCombo(cbEmHomeAutomationAction, "SWITCH")
        End If

    End Sub

    Private Sub fillHAMCombo(ByVal cb As System.Windows.Forms.ComboBox, ByVal where As String)
        ' One entry is added per node id of the controller's nodes, as a string.
        For Each r As ZWaveNode In hamSingleton.Current.controller.Nodes
            cb.Items.Add(CStr(r.Id))
        Next
        cb.SelectedIndex = 0
        cb.Sorted = True
    End Sub

    ''' <summary>
    ''' Binds the external message device list to a table whose first row is "0 - All" with value 0,
    ''' followed by one "ID - Description" row per external controller.
    ''' </summary>
    Private Sub fillExternalDevices()
        Dim myTable As New DataTable
        myTable.Columns.Add("Text", GetType(String))
        myTable.Columns.Add("Value", GetType(Int32))
        myTable.Rows.Add($"{0} - {"All"}", 0)
        For Each extContr As externalController In localRoomSingleton.Current().ExternalControllers
            Dim s As String = $"{extContr.ID} - {extContr.Description}"
            myTable.Rows.Add(s, extContr.ID)
        Next

        ' Items is cleared before DataSource is set so that earlier items are not kept.
        cbEmExternalMessageDevice.Items.Clear()
        cbEmExternalMessageDevice.DisplayMember = "Text"
        cbEmExternalMessageDevice.ValueMember = "Value"
        cbEmExternalMessageDevice.DataSource = myTable
    End Sub

    Private Sub bClearHAMSensor_Click(sender As Object, e As EventArgs) Handles bClearHAMSensor.Click
        cHAMSensor.SelectedIndex = 0
    End Sub

    Private Sub bClearHAMAction_Click(sender As Object, e As EventArgs) Handles btnEmHomeAutomationDelete.Click
        cbEmHomeAutomationAction.SelectedIndex = 0
        cbEmHomeAutomationActionType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' With rebuildScriptFile true, the script is rebuilt only when autogeneration is on and the
    ''' form is not restarting; during a restart the freshly written file is loaded. With
    ''' autogeneration off, nothing is loaded in that branch.
    ''' </summary>
    Private Sub refreshControls(ByVal rebuildScriptFile As Boolean)
        enableControls()
        If rebuildScriptFile Then
            If cbAutogenerateActionScript.Checked Then
                ' secondo giro di restart ... file aggiornato...
                If Not isRestarting Then
                    RebuildScript()
                Else
                    ' load script...
                    loadFileIntoScriptEditor()
                End If
            End If
        Else
            ' load script...
            loadFileIntoScriptEditor()
        End If
    End Sub

    ''' <summary>
    ''' Autogeneration and manual editing exclude each other: the action group boxes are enabled
    ''' when it is on, and tbEditor when it is off.
    ''' </summary>
    Private Sub enableControls()
        Dim AutogenerateActionScript As Boolean = cbAutogenerateActionScript.Checked
        Dim DoNotAutogenerateActionScript As Boolean = Not cbAutogenerateActionScript.Checked

        gAction.Enabled = AutogenerateActionScript
        gExternalMessages.Enabled = AutogenerateActionScript
        gSpecialActions.Enabled = AutogenerateActionScript
        gAfterAction.Enabled = AutogenerateActionScript

        tbEditor.Enabled = DoNotAutogenerateActionScript
        If tbEditor.Enabled Then
            tbEditor.BackColor = SystemColors.Window
        Else
            tbEditor.BackColor = SystemColors.Control
        End If

        Dim showscriptEditorHelp As Boolean = False
        ' The syntax help panel appears only on the script tab with autogeneration off.
        If UiTabPage3.Selected And Not cbAutogenerateActionScript.Checked Then
            showscriptEditorHelp = True
        End If
        showPanel(showscriptEditorHelp)
    End Sub

    ''' <summary>
    ''' The form is widened when the syntax panel is shown and narrowed when it is hidden.
    ''' </summary>
    Private Sub showPanel(ByVal doShowPanel As Boolean)
        ' show syntax panel

        If doShowPanel Then
            Panel3.Visible = True
            Me.Width = 795
        Else
            Panel3.Visible = False
            Me.Width = 514
        End If
    End Sub

    ''' <summary>
    ''' Reads the room script file for the current GUID into tbEditor one line at a time, ending
    ''' each line with vbNewLine, so the text always ends with a newline.
    ''' </summary>
    Private Sub loadFileIntoScriptEditor()
        tbEditor.Text = ""
        Dim FullPath As String = FileUtils.GetRoomResource(rh.rhGUID, Nothing)
        ' With no path or no file, the editor is left empty.
        If Not FullPath = "" Then
            If System.IO.File.Exists(FullPath) Then

                Dim MyFile As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FullPath)

                Dim TextLine As String = ""
                Try
                    Do
                        TextLine = MyFile.ReadLine()
                        If TextLine IsNot Nothing Then tbEditor.Text += TextLine + vbNewLine
                    Loop Until TextLine Is Nothing
                    tbEditor.GoEnd()
                Catch ex As Exception
                    ' The failing file and the last line read are logged; the editor keeps
                    ' whatever text was read before the error.
                    Call logUtils.Current.log($"File corrupt {FullPath}" & vbNewLine &
                                              $"Error on line: {TextLine}" & vbNewLine &
                                              "Error: " & ex.Message & vbNewLine &
                                              "Inner: " & ex.InnerException?.Message, True)
                Finally
                    ' The reader is closed on success and on error alike.
                    MyFile.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags a rebuild and closes the dialog with OK when it was opened with ShowDialog, leaving
    ''' the rebuild and restart to the caller.
    ''' </summary>
    Private Sub RebuildScript()
        RebuildAndRestartMyself = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SaveScript()
        Dim FullPath As String = FileUtils.GetRoomResource(rh.rhGUID, Nothing)
        ' The editor text is written as UTF-8 to the room resource path; nothing is saved when
        ' that path is empty.
        If Not FullPath = "" Then tbEditor.SaveToFile(FullPath, System.Text.Encoding.UTF8)
    End Sub


    ''' <summary>
    ''' Restyles only the changed range: the old styles are cleared first, so edited text does not
    ''' keep stale highlighting.
    ''' </summary>
    Private Sub tbEditor_TextChanged(sender As Object, e As TextChangedEventArgs) Handles tbEditor.TextChanged

        Dim changedRange As Range = e.ChangedRange
        changedRange.ClearStyle(PurpleStyle)
        changedRange.ClearStyle(MaroonStyle)
        changedRange.ClearStyle(GreenStyle)
        changedRange.ClearStyle(GrayStyle)
        changedRange.ClearStyle(BlueStyle)

        'highlight "{function_name()}"
        changedRange.SetStyle(PurpleStyle, "{(.*?)}", RegexOptions.IgnoreCase)
        'highlight "string"
        changedRange.SetStyle(MaroonStyle, """(.*?)""", RegexOptions.IgnoreCase)
        'highlight //comment
        changedRange.SetStyle(GreenStyle, "//.*$", RegexOptions.Multiline)
        'highlight :autogen:  messages ...
        changedRange.SetStyle(GrayStyle, ":autogen:.*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)

        ' Each message type name except umtUnknown is highlighted in blue after its "umt" prefix
        ' is removed, e.g. a name umtX is matched as "X" regardless of case.
        Dim ers As Array = System.Enum.GetNames(GetType(ersMessageTypes))
        For Each s As String In ers
            If s.ToUpper <> "UMTUNKNOWN" Then
                Dim s2 As String = s.Replace("umt", "")
                changedRange.SetStyle(BlueStyle, s2, RegexOptions.IgnoreCase)
            End If
        Next

        changedRange = Nothing

    End Sub

    Private Sub UiTab1_ChangingSelectedTab(sender As Object, e As Janus.Windows.UI.Tab.TabCancelEventArgs) Handles UiTab1.ChangingSelectedTab

        ' Entering the script tab refreshes it with a rebuild request; leaving it always hides the
        ' syntax panel.
        If e.Page.Name = UiTabPage3.Name Then
            ' reload the form if UiTabPage3 is selected after a GUID replacement.
            refreshControls(True)
            If Not cbAutogenerateActionScript.Checked Then showPanel(True)
        Else
            showPanel(False)
        End If

    End Sub

    Private Sub cbAutogenerateActionScript_CheckedChanged(sender As Object, e As EventArgs) Handles cbAutogenerateActionScript.CheckedChanged
        enableControls()
    End Sub

    ''' <summary>
    ''' Builds the editor's context menu: a title entry and a separator, then one submenu per root
    ''' of the room script tree, with one item per child node.
    ''' </summary>
    Private Sub fillEditorContextMenu()

        cmEditor.Items.Clear()

        cmEditor.Items.Add("Insert GUID from...")
        Dim sep As ToolStripSeparator = New ToolStripSeparator()
        cmEditor.Items.Add(sep)

        Dim myTreeView = formScriptEditor.getTvRoomScripts()

        For Each tnr As TreeNode In myTreeView.Nodes
            Dim cm As ToolStripDropDownItem = cmEditor.Items.Add(tnr.Text)

            For Each t As TreeNode In tnr.Nodes
                Dim ctaMenuItem As ToolStripMenuItem = cm.DropDownItems.Add(t.Text)
                ' The child node's Tag is kept on the item and inserted into the editor when the
                ' item is clicked.
                ctaMenuItem.Tag = t.Tag
                AddHandler ctaMenuItem.Click, AddressOf GUIDToolStripMenuItem_Click
            Next
            ' Roots without children stay in the menu but are hidden.
            If cm.DropDownItems.Count = 0 Then
                cm.Visible = False
            End If
        Next

    End Sub

    Private Sub GUIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cm As ToolStripMenuItem = sender
        ' Replaces the current selection, or inserts at the caret, with the tag of the clicked
        ' item.
        tbEditor.SelectedText = cm.Tag
    End Sub

    Private Sub fillSyntaxPanel()
        ' syntax
        scriptEditorHelpers.fillSyntax(tvFunctions)
        ' The function tree starts collapsed and scrolled to the top.
        tvFunctions.CollapseAll()
        scriptEditorHelpers.tvScrollToTop(tvFunctions)
    End Sub

    Private Sub tvFunctions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFunctions.AfterSelect
        ' Selecting a category clears the details; selecting a function shows its name, sample
        ' code and summary.
        If scriptEditorHelpers.categorySelected(tvFunctions) Then
            lblFunction.Text = ""
            tbSummary.Text = ""
        Else
            If tvFunctions.SelectedNode.Tag IsNot Nothing Then
                Dim myfunc As ScriptFunction = tvFunctions.SelectedNode.Tag
                lblFunction.Text = myfunc.FunctionName()
                tbSummary.Text = "Definition: " & vbNewLine & myfunc.SampleCode & vbNewLine & vbNewLine &
                    "Summary: " & vbNewLine & myfunc.Summary & vbNewLine & vbNewLine
            End If
        End If
    End Sub

    Private Sub tvFunctions_DoubleClick(sender As Object, e As EventArgs) Handles tvFunctions.DoubleClick
        ' Double-clicking a category does nothing; a function's syntax is inserted on a new line
        ' at the caret.
        If scriptEditorHelpers.categorySelected(tvFunctions) Then
            ' category selected
            Exit Sub
        End If
        If tvFunctions.SelectedNode.Tag IsNot Nothing Then
            Dim myfunc As ScriptFunction = tvFunctions.SelectedNode.Tag
            tbEditor.SelectedText = vbNewLine & myfunc.Syntax
        End If
    End Sub

    Private Sub tbEditor_ToolTipNeeded(sender As Object, e As ToolTipNeededEventArgs) Handles tbEditor.ToolTipNeeded
        ' Reset first so that lines without "{" show no tooltip.
        e.ToolTipText = ""
        Dim lineNumber As Integer = e.Place.iLine
        Dim lineText As String = CType(sender, FastColoredTextBox).GetLineText(lineNumber)
        If lineText.Contains("{") Then
            e.ToolTipText = translateLineGuids(lineText)
        End If
    End Sub

    ''' <summary>
    ''' Replaces each GUID of a non-clue-counter hint in lt with the hint's name, so the tooltip
    ''' shows readable names.
    ''' </summary>
    Private Function translateLineGuids(ByVal lt As String) As String
        For Each r As roomHint In localRoomSingleton.Current().RoomTemplate.roomHints.ToList
            If Not r.ClueCounterScript Then If lt.Contains(r.rhGUID) Then lt = lt.Replace(r.rhGUID, r.Name)
        Next
        Return lt
    End Function

    Private Sub formActionWizard2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' if the form is bigger than the screen, fit the form to the screen.
        Try
            ' When the form is taller than the working area of its screen, it becomes resizable
            ' and is shrunk to that height; any error here is ignored.
            Dim currentScreen As Screen = Screen.FromControl(Me)
            If currentScreen.WorkingArea.Height < Me.Height Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                Me.Height = currentScreen.WorkingArea.Height
            End If
        Catch
            ' ignore errors
        End Try
    End Sub
End Class
