''' <summary>
''' A dialog for setting up a hint. The constructor fills three script combo boxes from the current
''' room template's hints and, only when the room's EnableHAM flag is set and hamSingleton is
''' active, fills the HAM combo boxes with Z-Wave node Ids. Image, audio and video paths are set by
''' browsing, by dropping a file onto the text box, or cleared through fileUtils. Hovering over the
''' image box shows a preview. The keypad radio button shows or hides the keypad group and resizes
''' the form to match.
''' </summary>
Public Class formChooseHintType

    Public Sub New()
        MyBase.New
        InitializeComponent()

        fillComboWithScripts(cKeyPadTrue)
        fillComboWithScripts(cKeyPadFalse)
        fillComboWithScripts(cFollowUpAction)

        ' The "(no action)" entry sits at index 0 even when HAM is disabled and no nodes get
        ' added, so the clear buttons can always select index 0.
        cHAMSensor.Items.Add("(no action)")
        cHAMAction.Items.Add("(no action)")

        Dim enableHam As Boolean = localRoomSingleton.Current().EnableHAM
        ' HAM stays disabled if the singleton is inactive, whatever the room setting says.
        If Not hamSingleton.Active Then enableHam = False
        openHAMControls(enableHam)
    End Sub


    Private Sub openHAMControls(enableHam As Boolean)
        cHAMSensor.Enabled = enableHam
        cHAMSensorType.Enabled = enableHam
        bClearHAMSensor.Enabled = enableHam

        cHAMAction.Enabled = enableHam
        cHAMActionType.Enabled = enableHam
        bClearHAMAction.Enabled = enableHam

        lHam1.Enabled = enableHam
        rbHAM.Enabled = enableHam

        ' The controller's nodes are only read when enabled, so hamSingleton.Current is never
        ' touched while HAM is inactive.
        If enableHam Then
            fillHAMCombo(cHAMSensor, "")
            fillHAMCombo(cHAMAction, "SWITCH")
        End If

    End Sub

    Private Sub fillHAMCombo(cb As ComboBox, where As String)
        ' Node Ids are added as text after the existing entry, so sorting orders them as strings,
        ' e.g. "10" before "2".
        For Each node As ZWaveLib.ZWaveNode In hamSingleton.Current.controller.Nodes
            cb.Items.Add(CStr(node.Id))
        Next

        cb.SelectedIndex = 0
        cb.Sorted = True
    End Sub

    Private Sub fillComboWithScripts(cb As ComboBox)
        ' Clearing first and re-adding "(no action)" keeps index 0 meaning no script; hint names
        ' follow alphabetically.
        cb.Items.Clear()
        cb.Items.Add("(no action)")

        For Each hintScript In localRoomSingleton.Current().RoomTemplate.roomHints.OrderBy(Function(x) x.Name)
            cb.Items.Add(hintScript.Name)
        Next

        cb.SelectedIndex = 0
    End Sub


    Private Sub btnClearImage_Click(sender As Object, e As EventArgs) Handles btnClearImage.Click
        fileUtils.clearFileFromTextbox(tbImageFile)
    End Sub

    Private Sub btnClearAudio_Click(sender As Object, e As EventArgs) Handles btnClearAudio.Click
        fileUtils.clearFileFromTextbox(tbAudioFile)
    End Sub

    Private Sub btnClearVideo_Click(sender As Object, e As EventArgs) Handles btnClearVideo.Click
        fileUtils.clearFileFromTextbox(tbVideoFile)
    End Sub

    Private Sub btnBrowseImage_Click(sender As Object, e As EventArgs) Handles btnBrowseImage.Click
        If ofdImage.ShowDialog() = DialogResult.OK Then
            ' The text box only changes when the chosen path exists on disk.
            If IO.File.Exists(ofdImage.FileName) Then
                tbImageFile.Text = ofdImage.FileName
            End If
        End If
    End Sub

    Private Sub btnBrowseAudio_Click(sender As Object, e As EventArgs) Handles btnBrowseAudio.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdMusic.FileName) Then
                tbAudioFile.Text = ofdMusic.FileName
            End If
        End If
    End Sub

    Private Sub btnBrowseVideo_Click(sender As Object, e As EventArgs) Handles btnBrowseVideo.Click
        If ofdVideo.ShowDialog() = DialogResult.OK Then
            If IO.File.Exists(ofdVideo.FileName) Then
                tbVideoFile.Text = ofdVideo.FileName
            End If
        End If
    End Sub

    Private Sub myDragEnter(sender As Object, e As DragEventArgs) Handles tbImageFile.DragEnter, tbVideoFile.DragEnter, tbAudioFile.DragEnter
        ' The effect is set only for file drops; any other data leaves it unset, so the drop is
        ' refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub myDragDrop(sender As Object, e As DragEventArgs) Handles tbImageFile.DragDrop, tbVideoFile.DragDrop, tbAudioFile.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim fileNames() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

            ' Only the first dropped file is used, and the cast works because this handler is
            ' wired only to the three file text boxes.
            If fileNames.Count > 0 Then
                Dim fullFileName = fileNames(0)
                CType(sender, TextBox).Text = fullFileName
            End If
        End If
    End Sub

    Private Sub tbImageFile_MouseEnter(sender As Object, e As EventArgs) Handles tbImageFile.MouseEnter
        Dim tbs As TextBox = CType(sender, TextBox)

        Dim imgFile As String = tbs.Text
        If imgFile = "" Then Return

        ' A value without a backslash is treated as a bare name resolved through getRoomResource,
        ' e.g. "clue.png", while "C:\x\clue.png" is used as is.
        If Not imgFile.Contains("\") Then
            imgFile = fileUtils.getRoomResource(imgFile)
        End If

        If Not IO.File.Exists(imgFile) Then Return

        ' The old image is detached before being disposed so the picture box never paints a
        ' disposed image; each hover reloads the file.
        Dim oldImage As Image = pbPreviewImage.BackgroundImage
        pbPreviewImage.BackgroundImage = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        pbPreviewImage.BackgroundImageLayout = ImageLayout.Zoom
        pbPreviewImage.BackgroundImage = fileUtils.OpenImageWithoutLocks(imgFile)
        pbPreviewImage.Visible = True
    End Sub

    Private Sub tbImageFile_MouseLeave(sender As Object, e As EventArgs) Handles tbImageFile.MouseLeave
        pbPreviewImage.Visible = False
    End Sub

    Private Sub bClearHAMSensor_Click(sender As Object, e As EventArgs) Handles bClearHAMSensor.Click
        cHAMSensor.SelectedIndex = 0
    End Sub

    Private Sub bClearHAMAction_Click(sender As Object, e As EventArgs) Handles bClearHAMAction.Click
        cHAMAction.SelectedIndex = 0
        ' Clearing the action also resets its type selection.
        cHAMActionType.SelectedIndex = 0
    End Sub

    Private Sub bClearKeyPadTrue_Click(sender As Object, e As EventArgs) Handles bClearKeyPadTrue.Click
        cKeyPadTrue.SelectedIndex = 0
    End Sub

    Private Sub bClearKeyPadFalse_Click(sender As Object, e As EventArgs) Handles bClearKeyPadFalse.Click
        cKeyPadFalse.SelectedIndex = 0
    End Sub

    Private Sub bClearFollowUpAction_Click(sender As Object, e As EventArgs) Handles bClearFollowUpAction.Click
        cFollowUpAction.SelectedIndex = 0
    End Sub

    Private Sub rbKeypad_CheckedChanged(sender As Object, e As EventArgs) Handles rbKeypad.CheckedChanged
        setKeyPadVisibility()
    End Sub

    ''' <summary>
    ''' Public so callers can reapply the layout after setting rbKeypad: 812 wide with the keypad
    ''' group shown, 454 without.
    ''' </summary>
    Public Sub setKeyPadVisibility()
        gbKeypad.Visible = rbKeypad.Checked

        If gbKeypad.Visible Then
            Width = 812
        Else
            Width = 454
        End If
    End Sub

    Private Sub formChooseHintType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Applied on load because CheckedChanged fires only when the radio state changes.
        setKeyPadVisibility()
    End Sub
End Class
