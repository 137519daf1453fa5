' Wires the action wizard's trigger, media, home-automation and script-editor controls. The
' trigger radio buttons drive the preview icon and the keypad group. Browse, clear and drag-drop
' handlers fill the four media path textboxes, and image changes also refresh the preview. The
' autogenerate checkbox splits the form into two modes: when it is checked, the trigger and action
' groups are editable and entering the script tab closes the dialog to rebuild. When it is
' unchecked, the editor is editable, the side panel is shown, and the script file is loaded and
' can be saved.
Imports System.IO
Imports FastColoredTextBoxNS
Imports System.Text.RegularExpressions

Partial Public Class formActionWizard
    Inherits System.Windows.Forms.Form


#Region "controls"

    ''' <summary>
    ''' Enables or disables every HAM sensor and action control together, and fills the two node
    ''' combos only when enabling, so disabling leaves their contents as they are.
    ''' </summary>
    Private Sub openHAMControls(enableHam As Boolean)
        cHAMSensor.Enabled = enableHam
        cHAMSensorType.Enabled = enableHam
        bClearHAMSensor.Enabled = enableHam
        cHAMAction.Enabled = enableHam
        cHAMActionType.Enabled = enableHam
        bClearHAMAction.Enabled = enableHam
        lHam1.Enabled = enableHam
        rbHAM.Enabled = enableHam
        If Not enableHam Then Return

        fillHAMCombo(cHAMSensor, "")
        fillHAMCombo(cHAMAction, "SWITCH")
    End Sub


    ''' <summary>
    ''' Adds each controller node's Id as a string on top of any items already present, then selects
    ''' the first item; with no nodes, setting SelectedIndex to 0 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub fillHAMCombo(cb As ComboBox, where As String)
        For Each node In hamSingleton.Current.controller.Nodes
            cb.Items.Add(CStr(node.Id))
        Next
        cb.SelectedIndex = 0
        cb.Sorted = True
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch with the "(no action)" placeholder at index 0, followed by
    ''' the room hint names sorted by Name, so resetting a combo filled here to index 0 means no
    ''' action.
    ''' </summary>
    Private Sub fillComboWithScripts(cb As ComboBox)
        cb.Items.Clear()
        cb.Items.Add("(no action)")

        For Each entry In (From x In localRoomSingleton.Current().RoomTemplate.roomHints Order By x.Name)
            cb.Items.Add(entry.Name)
        Next

        cb.SelectedIndex = 0
    End Sub

#End Region


#Region "Button clicks"

    ''' <summary>
    ''' The preview is reloaded so it stops showing the image that was just cleared.
    ''' </summary>
    Private Sub btnClearImage_Click(sender As System.Object, e As System.EventArgs) Handles btnClearImage.Click
        fileUtils.clearFileFromTextbox(tbImageFile)
        loadBackgroundImages()
    End Sub

    Private Sub btnClearAudio_Click(sender As System.Object, e As System.EventArgs) Handles btnClearAudio.Click
        fileUtils.clearFileFromTextbox(tbAudioFile)
    End Sub

    Private Sub btnClearVideo_Click(sender As System.Object, e As System.EventArgs) Handles btnClearVideo.Click
        fileUtils.clearFileFromTextbox(tbVideoFile)
    End Sub

    Private Sub btnClearPrintFile_Click(sender As System.Object, e As System.EventArgs) Handles btnClearPrintFile.Click
        fileUtils.clearFileFromTextbox(tbPrintFile)
    End Sub

    Private Sub btnBrowseImage_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowseImage.Click
        ' A path is taken only when the dialog returns OK and the file exists, but the preview is
        ' refreshed either way.
        If Not ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK Then Return
        If File.Exists(ofdImage.FileName) Then tbImageFile.Text = ofdImage.FileName
        loadBackgroundImages()
    End Sub

    Private Sub btnBrowseAudio_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowseAudio.Click
        If Not ofdMusic.ShowDialog() = Windows.Forms.DialogResult.OK Then Return
        If File.Exists(ofdMusic.FileName) Then tbAudioFile.Text = ofdMusic.FileName
    End Sub

    Private Sub btnBrowseVideo_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowseVideo.Click
        If Not ofdVideo.ShowDialog() = Windows.Forms.DialogResult.OK Then Return
        If File.Exists(ofdVideo.FileName) Then tbVideoFile.Text = ofdVideo.FileName
    End Sub

    Private Sub btnBrowsePrintFile_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowsePrintFile.Click
        If Not odfPrintFile.ShowDialog() = Windows.Forms.DialogResult.OK Then Return
        If File.Exists(odfPrintFile.FileName) Then tbPrintFile.Text = odfPrintFile.FileName
    End Sub

    Private Sub myDragEnter(sender As Object,
                         e As System.Windows.Forms.DragEventArgs) _
                         Handles _
                             tbAudioFile.DragEnter,
                             tbVideoFile.DragEnter,
                             tbImageFile.DragEnter,
                             tbPrintFile.DragEnter

        ' Only file drops are accepted; without setting Effect here the textbox would not raise
        ' DragDrop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If

    End Sub

    Private Sub myDragDrop(sender As Object,
                     e As System.Windows.Forms.DragEventArgs) Handles _
                         tbAudioFile.DragDrop,
                         tbVideoFile.DragDrop,
                         tbImageFile.DragDrop,
                         tbPrintFile.DragDrop

        ' One handler serves all four textboxes, so the target is found by casting sender, and
        ' only the first of several dropped files is used.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String

            ' Assign the files to an array.
            myFiles = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            ' Put the first file into the textbox.
            If myFiles.Count > 0 Then
                Dim strtext As String = myFiles(0)
                DirectCast(sender, TextBox).Text = strtext
            End If
            ' Runs after a drop on any of the four textboxes, not just the image one, and reads
            ' the image textbox each time.
            loadBackgroundImages()
        End If
    End Sub

    Private Sub loadBackgroundImages()
        graphicsUtils.peviewImage(pbPreviewImage, tbImageFile.Text)
    End Sub

    Private Sub bClearHAMSensor_Click(sender As System.Object, e As System.EventArgs) Handles bClearHAMSensor.Click
        cHAMSensor.SelectedIndex = 0
    End Sub

    Private Sub bClearHAMAction_Click(sender As System.Object, e As System.EventArgs) Handles bClearHAMAction.Click
        ' Clearing the action resets both the node and its action type to their first entries.
        cHAMAction.SelectedIndex = 0
        cHAMActionType.SelectedIndex = 0
    End Sub

    Private Sub bClearKeyPadFalse_Click(sender As System.Object, e As System.EventArgs) Handles bClearKeyPadFalse.Click
        cKeyPadFalse.SelectedIndex = 0
    End Sub

    Private Sub bClearFollowUpAction_Click(sender As System.Object, e As System.EventArgs) Handles bClearFollowUpAction.Click
        cFollowUpAction.SelectedIndex = 0
    End Sub

    Private Sub rbKeypad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbKeypad.CheckedChanged
        updateTriggerTypeImage()
        ' Unchecking rbKeypad also raises this event, so the keypad group hides again when another
        ' trigger is picked, even though the other radios only update the image.
        setKeyPadVisibility()
    End Sub

    Public Sub setKeyPadVisibility()
        gbKeypad.Visible = rbKeypad.Checked

    End Sub

    Private Sub formActionWizard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Brings the keypad group's visibility in line with the initial radio state before the
        ' form is shown.
        setKeyPadVisibility()

    End Sub

    Private Sub updateTriggerTypeImage()
        ' The checks are independent, so if no radio is checked the current image stays.
        If rbNone.Checked Then pbTriggerType.Image = My.Resources.Resources.workflow_48
        If rbManual.Checked Then pbTriggerType.Image = My.Resources.Resources.advertising_48
        If rbTimed.Checked Then pbTriggerType.Image = My.Resources.Resources.clock_48
        If rbKeypad.Checked Then pbTriggerType.Image = My.Resources.Resources.calculator_48
        If rbHAM.Checked Then pbTriggerType.Image = My.Resources.Resources.home_48

    End Sub

    Private Sub rbNone_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbHAM.CheckedChanged, rbTimed.CheckedChanged, rbNone.CheckedChanged
        updateTriggerTypeImage()

    End Sub

    Private Sub uFontColor_MoreColorsButtonClick(sender As System.Object, e As System.EventArgs) Handles uFontColor.MoreColorsButtonClick
        Using cd As New Windows.Forms.ColorDialog
            ' The dialog starts from the current colour, and only OK replaces it.
            cd.Color = uFontColor.SelectedColor
            If cd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                uFontColor.SelectedColor = cd.Color
            End If
        End Using
    End Sub

    Private Sub uFontColor_AutomaticButtonClick(sender As System.Object, e As System.EventArgs) Handles uFontColor.AutomaticButtonClick
        ' A default-constructed Color equals Color.Empty, which is what "automatic" maps to.
        uFontColor.SelectedColor = New Drawing.Color()
    End Sub

#End Region
    Private Sub Label9_Click(sender As System.Object, e As System.EventArgs) Handles Label9.Click
        ' Clicking the label switches straight to the second tab page.
        UiTab1.SelectedTab = UiTabPage2
    End Sub

    Private Sub refreshControls(rebuildScriptFile As Boolean)
        enableControls()

        ' When rebuildScriptFile is True and autogenerate is on, the script is rebuilt unless the
        ' form is restarting, in which case the file is loaded. When it is True and autogenerate
        ' is off, the editor keeps its text. When it is False, the file is always loaded.
        If rebuildScriptFile Then
            If cbAutogenerateActionScript.Checked Then
                If Not isRestarting Then
                    RebuildScript()
                Else
                    loadFileIntoScriptEditor()
                End If
            End If
        Else
            loadFileIntoScriptEditor()
        End If
    End Sub

    Private Sub enableControls()
        ' The two modes are mutually exclusive: the option groups are editable only when
        ' autogenerating, and the editor only when not.
        Dim bAutogenerate As Boolean = cbAutogenerateActionScript.Checked
        Dim bEditscript As Boolean = Not cbAutogenerateActionScript.Checked
        gbTrigger.Enabled = bAutogenerate
        gbKeypad.Enabled = bAutogenerate
        gAction.Enabled = bAutogenerate
        gAfterAction.Enabled = bAutogenerate

        tbEditor.Enabled = bEditscript
        If tbEditor.Enabled Then
            tbEditor.BackColor = System.Drawing.SystemColors.Window
        Else
            tbEditor.BackColor = System.Drawing.SystemColors.Control
        End If
        Dim showpannel As Boolean = False
        ' The side panel is shown only when the script tab is selected and the script is edited by
        ' hand.
        If UiTabPage3.Selected And Not cbAutogenerateActionScript.Checked Then
            showpannel = True
        End If
        showPanel(showpannel)
    End Sub

    Private Sub showPanel(doShowPanel As Boolean)

        ' The form is widened from 514 to 795 pixels to make room for Panel3 and narrowed again
        ' when it hides.
        If doShowPanel Then
            Panel3.Visible = True
            Me.Width = 795
        Else
            Panel3.Visible = False
            Me.Width = 514
        End If
    End Sub

    Private Sub loadFileIntoScriptEditor()
        ' The editor is emptied first, so an empty name or a missing file leaves it blank rather
        ' than keeping the old text.
        tbEditor.Text = ""
        If scriptFileName <> "" Then
            If File.Exists(scriptFileName) Then
                Dim reader As System.IO.StreamReader
                reader = My.Computer.FileSystem.OpenTextFileReader(scriptFileName)
                Dim line As String = ""
                Try
                    Do
                        line = reader.ReadLine()
                        If line IsNot Nothing Then
                            ' Each line is re-added with vbNewLine, so the loaded text always ends
                            ' with a line break.
                            tbEditor.Text += line + vbNewLine
                        End If

                    Loop Until line Is Nothing
                    tbEditor.GoEnd()
                Catch ex As Exception
                    ' On a read error the log records the file name, the last line read and the
                    ' inner message; the Finally block still closes the reader.
                    Dim innerMessage As String = ""
                    If ex.InnerException IsNot Nothing Then innerMessage = ex.InnerException.Message
                    logUtils.Current.log(String.Format("File corrupt {0}", Me.scriptFileName) & vbNewLine &
                              String.Format("Error on line: {0}", line) & vbNewLine &
                              "Error: " & ex.Message & vbNewLine &
                              "Inner: " & innerMessage, True)
                Finally
                    reader.Close()
                End Try

            End If
        End If


    End Sub

    Private Sub RebuildScript()
        ' Nothing is written here: the flag is set and DialogResult is set to OK, which closes a
        ' form shown modally, so the rebuild happens after the dialog returns.
        RebuildAndRestartMyself = True
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SaveScript()
        ' Does nothing when no file name is set; otherwise overwrites the file as UTF-8.
        If scriptFileName = "" Then Return
        tbEditor.SaveToFile(scriptFileName, System.Text.Encoding.UTF8)
    End Sub

    Private Sub tbEditor_TextChanged(sender As System.Object, e As FastColoredTextBoxNS.TextChangedEventArgs) Handles tbEditor.TextChanged
        'default highlighting
        With e.ChangedRange
            ' The four styles are cleared on the changed range first, so re-highlighting on every
            ' edit does not pile styles onto the same text.
            .ClearStyle(GreenStyle)
            .ClearStyle(BlueStyle)
            .ClearStyle(MaroonStyle)
            .ClearStyle(GrayStyle)

            ' The lazy match colours each double-quoted string separately instead of from the
            ' first quote to the last one on a line.
            .SetStyle(MaroonStyle, """(.*?)""", RegexOptions.IgnoreCase)
            .SetStyle(GreenStyle, "//.*$", RegexOptions.Multiline)
            .SetStyle(GrayStyle, ":autogen:.*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)

            ' Every enum name except umtUnknown has its "umt" prefix removed case-sensitively
            ' (umtFoo becomes Foo). The result is used as a case-insensitive regex with no word
            ' boundaries, so it also matches inside longer words.
            Dim names As System.Array = System.Enum.GetNames(GetType(ersMessageTypes))
            Dim sMessageType As String
            For Each sMessageType In names

                If sMessageType.ToUpper <> "UMTUNKNOWN" Then
                    Dim x As String = sMessageType.Replace("umt", "")
                    .SetStyle(BlueStyle, x, RegexOptions.IgnoreCase)
                End If

            Next
        End With

    End Sub

    Private Sub UiTab1_ChangingSelectedTab(sender As Object, e As Janus.Windows.UI.Tab.TabCancelEventArgs) Handles UiTab1.ChangingSelectedTab
        ' e.Page is the tab being switched to, and entering the script tab triggers a rebuild or
        ' reload. The panel is shown here directly because enableControls checks
        ' UiTabPage3.Selected, which may not yet be true while the tab is changing.
        If e.Page.Name = UiTabPage3.Name Then
            refreshControls(True)
            If Not cbAutogenerateActionScript.Checked Then
                showPanel(True)
            End If
        Else
            showPanel(False)
        End If


    End Sub

    Private Sub cbAutogenerateActionScript_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbAutogenerateActionScript.CheckedChanged
        enableControls()

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Saving is ignored in autogenerate mode, where the editor is read-only.
        If cbAutogenerateActionScript.Checked Then Return
        SaveScript()
    End Sub

    Private Sub rbManual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbManual.CheckedChanged
        updateTriggerTypeImage()
    End Sub

    Private Sub btnPlayAudio_Click(sender As System.Object, e As System.EventArgs) Handles btnPlayAudio.Click
        ' A click while a sound is playing only stops it, so the button works as a toggle.
        If mediaUtils.stopSingleSoundsPlaying() Then Return

        Dim s As String = tbAudioFile.Text
        If Not File.Exists(s) Then
            ' A path that is not found as given is treated as relative and prefixed with the
            ' current room path.
            s = localRoomSingleton.Current().CurrentRoomPath() & s
        End If
        If File.Exists(s) Then
            ' The file and volume are passed as one "path;volume" string, for example
            ' "C:\room\bell.wav;75".
            Dim mediaFile As String = String.Format("{0}{1}{2}", s, ";"c, nAudioVolume.Value)
            mediaUtils.PlayBackgroundSoundFileOnce(mediaFile, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
