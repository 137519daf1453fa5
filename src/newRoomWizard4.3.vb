Imports System.IO.Compression
Imports System.IO

Partial Public Class newRoomWizard4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the row icon from the "Type" text. A null type becomes "NONE", and any unlisted type
    ''' leaves the cell image unchanged.
    ''' </summary>
    Private Sub GridEX1_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX1.FormattingRow

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            Dim type As String = "NONE"
            If e.Row.Cells("Type").Value IsNot Nothing Then type = e.Row.Cells("Type").Value
            Dim img As Image = Nothing
            Select Case type
                Case "Script" : img = My.Resources.workflow_24
                Case "Clue" : img = My.Resources.advertising_24
                Case "Timed event (timer)" : img = My.Resources.clock_24
                Case "Timed event (schedule)" : img = My.Resources.clockPlay_24
                Case "Timed event (every second)" : img = My.Resources.clock_24_seconds
                Case "Keypad entry" : img = My.Resources.calculator_24
                Case "Home automation" : img = My.Resources.home_24
            End Select
            If img IsNot Nothing Then e.Row.Cells("img").Image = img

            Dim grp As String = ""
            If e.Row.Cells("CategoryImage").Value IsNot Nothing Then grp = e.Row.Cells("CategoryImage").Value
            Dim catimg As Image = getClueCategoryImages(grp)
            If catimg IsNot Nothing Then e.Row.Cells("catimg").Image = catimg
        End If

    End Sub


    ''' <summary>
    ''' The dialog starts at the current colour. Cancel leaves the colour and the previews
    ''' unchanged.
    ''' </summary>
    Private Sub uBackColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uBackColor.MoreColorsButtonClick
        Dim cd As New ColorDialog
        cd.Color = uBackColor.SelectedColor
        If (cd.ShowDialog() = DialogResult.OK) Then
            uBackColor.SelectedColor = cd.Color
            refreshAllPreviews()
        End If
    End Sub

    Private Sub uFontColor_ColorPicker_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uFontColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub
    Private Sub uBackColor_ColorPicker_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uBackColor.SelectedColorChanged
        refreshAllPreviews()
    End Sub

    ''' <summary>
    ''' The template is saved before the configuration dialog opens. The wizard is reset only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        saveRoomTemplate()
        closeHam()
        Dim res As DialogResult = (New formConfigurationRoom).ShowDialog()
        If res = DialogResult.OK Then resetWizard()
    End Sub


    ''' <summary>
    ''' The path is kept only if the file exists. Its folder becomes the starting directory for the
    ''' file dialogs.
    ''' </summary>
    Private Sub bMusicWaiting_Click(sender As Object, e As EventArgs) Handles bMusicWaiting.Click
        If ofdMusic.ShowDialog() = DialogResult.OK Then
            If File.Exists(Me.ofdMusic.FileName) Then
                ofdSetInitialDirectories(Path.GetDirectoryName(Me.ofdMusic.FileName))
                Me.eMusicWaiting.Text = Me.ofdMusic.FileName
            End If
        End If
    End Sub

    Private Sub bMusicWaitingClear_Click(sender As Object, e As EventArgs) Handles bMusicWaitingClear.Click
        ClearFileFromTextbox(eMusicWaiting)
    End Sub

    ''' <summary>
    ''' When stopSingleSoundsPlaying returns True, the click only stops playback and nothing new
    ''' starts.
    ''' </summary>
    Private Sub btnPlayAlertAudio_Click(sender As Object, e As EventArgs) Handles btnPlayAlertAudio.Click
        If stopSingleSoundsPlaying() Then Exit Sub
        Dim filename As String = eAlertSound.Text
        ' Text that is not an existing path is tried again, prefixed with the room folder.
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        If File.Exists(filename) Then
            ' Passed as "path;volume", e.g. "C:\a.mp3;80".
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nAlertSoundVolume.Value)
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the alert preview, using the waiting-music file and volume.
    ''' </summary>
    Private Sub btnPlayWaitingAudio_Click(sender As Object, e As EventArgs) Handles btnPlayWaitingAudio.Click
        If stopSingleSoundsPlaying() Then Exit Sub
        Dim filename As String = eMusicWaiting.Text
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        If File.Exists(filename) Then
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nMusicWaitingVolume.Value)
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the alert preview, using the in-game music file and volume.
    ''' </summary>
    Private Sub btnPlayIngameAudio_Click(sender As Object, e As EventArgs) Handles btnPlayIngameAudio.Click
        If stopSingleSoundsPlaying() Then Exit Sub
        Dim filename As String = eMusicStart.Text
        If Not File.Exists(filename) Then filename = localRoomSingleton.Current.CurrentRoomPath & filename
        If File.Exists(filename) Then
            Dim data As String = String.Format("{0}{1}{2}", filename, ";"c, nMusicStartVolume.Value)
            PlayBackgroundSoundFileOnce(data, False, 1, False)
        Else
            MessageBox.Show("Audio file not found.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' The room template is saved before returning to the main menu and exiting.
    ''' </summary>
    Private Sub btnMainMenu_Click(sender As Object, e As EventArgs) Handles btnMainMenu.Click
        saveRoomTemplate()
        closeHam()
        StartRoom("", "", True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' However the wizard closes, the main menu is started and this process exits.
    ''' </summary>
    Private Sub newRoomWizard3_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        StartRoom("", "", True)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Click fires after Checked has toggled. Checking sets 1440 minutes (24 × 60) only on Yes.
    ''' Unchecking always resets to 60.
    ''' </summary>
    Private Sub cbLoopTimer_Click(sender As Object, e As EventArgs) Handles cbLoopTimer.Click
        If cbLoopTimer.Checked Then
            If MessageBox.Show("Do you wish to cycle in a loop? (set minutes to 1400=full day)", $"Loop timer", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.nMinutes1.Value = 1440
            End If
        Else
            Me.nMinutes1.Value = 60
        End If
    End Sub

    Private Sub rbVideo_CheckedChanged(sender As Object, e As EventArgs) Handles rbVideo.CheckedChanged
        InitializeIntroMedia()
    End Sub

    Private Sub rbAudio_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudio.CheckedChanged
        InitializeIntroMedia()
    End Sub

    ''' <summary>
    ''' Both branches clear the chosen file, because the field holds either an audio or a video
    ''' file.
    ''' </summary>
    Private Sub InitializeIntroMedia()
        If rbAudio.Checked Then
            eIntroVideo.Text = ""
            lIntroMedia.Text = "Intro audio button:"
        Else
            eIntroVideo.Text = ""
            lIntroMedia.Text = "Intro video button:"
        End If
    End Sub


    ''' <summary>
    ''' Tag holds the image path. An empty tag or a missing file does nothing.
    ''' </summary>
    Private Sub pbPreviewImage1_Click(sender As Object, e As EventArgs) Handles pbPreviewImage1.Click
        Dim filename As String = pbPreviewImage1.Tag
        If filename <> "" Then
            If File.Exists(filename) Then FileUtils.Shell(filename)
        End If
    End Sub

    Private Sub pbPreviewImage2_Click(sender As Object, e As EventArgs) Handles pbPreviewImage2.Click
        Dim filename As String = pbPreviewImage2.Tag
        If filename <> "" Then
            If File.Exists(filename) Then FileUtils.Shell(filename)
        End If
    End Sub

    Private Sub UiColorButton1_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uFontColor.MoreColorsButtonClick

    End Sub
End Class
