' Fills this room configuration dialog from localRoomSingleton.Current when the form loads, and
' closes it with OK on save only if saveSettings reports success. Loading runs in a fixed order:
' the genre image combo is filled first, then loadSettings copies each stored value into its
' control, then setRegToggleButton runs. Missing or unset values get defaults along the way: an
' empty image name selects the Default item, an unknown connection type is shown as TCP, and a 0
' by 0 resolution is replaced by the working area of the screen showing the form.
Imports Janus.Windows.EditControls

Partial Public Class formConfigurationRoom
    Inherits System.Windows.Forms.Form


#Region "Form and Controls Event Handlers"


    ' load the current room configuration in the form handles
    Private Sub formConfigurationRoom_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combo must be filled before loadSettings, because getSelectedImage searches
        ' cbImages.Items to find the stored image.
        loadImagesCb()
        loadSettings()
        setRegToggleButton()
    End Sub


    ''' <summary>
    ''' Adds one item per genre caption, in this order. The same caption is the key for
    ''' reslib.getGenreImage and is later matched against the stored image name, so renaming an
    ''' entry changes which stored values it selects.
    ''' </summary>
    Private Sub loadImagesCb()
        addImagesCb("Default")
        addImagesCb("Army")
        addImagesCb("Bomb")
        addImagesCb("Family")
        addImagesCb("Fantasy")
        addImagesCb("Historical")
        addImagesCb("Horror")
        addImagesCb("Laboratory")
        addImagesCb("Ladies")
        addImagesCb("Movies")
        addImagesCb("Music")
        addImagesCb("Mystery")
        addImagesCb("Noir")
        addImagesCb("Office")
        addImagesCb("Retro")
        addImagesCb("Robbery")
        addImagesCb("Scifi")
        addImagesCb("Space")
        addImagesCb("Spy")
        addImagesCb("Steampunk")
        addImagesCb("Treasure")
        addImagesCb("Virus")
        addImagesCb("UNDER CONSTRUCTION")
    End Sub


    ''' <summary>
    ''' The caption serves both as the item text and as the genre key passed to
    ''' reslib.getGenreImage.
    ''' </summary>
    Private Sub addImagesCb(caption As String)
        graphicsUtils.addImagesCb(cbImages, caption, reslib.getGenreImage(caption))
    End Sub

    ''' <summary>
    ''' DialogResult is set only when saveSettings returns True. Otherwise it stays unset and the
    ''' form remains open for correction.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' write new configuration settings back in localRoomSingleton.Current()
        If saveSettings() Then DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Matching ignores case, so a stored "scifi" selects the "Scifi" item and an empty value
    ''' selects "Default". When no item matches, Nothing is returned and assigned to SelectedItem.
    ''' </summary>
    Private Function getSelectedImage(value As String) As UIComboBoxItem
        If value = "" Then
            value = "DEFAULT"
        End If
        For Each imageItem As UIComboBoxItem In cbImages.Items
            If imageItem.Text.ToUpper = value.ToUpper Then Return imageItem
        Next
        Return Nothing
    End Function

    Private Sub loadSettings()
        tbRoomName.Text = localRoomSingleton.Current.RoomName
        cbImages.SelectedItem = getSelectedImage(localRoomSingleton.Current.Image)
        ' Index 0 stands for TCP and index 1 for UDP. The server IP box is enabled only for TCP,
        ' including the fallback for any other stored type.
        Select Case localRoomSingleton.Current.ConnectionType
            Case ConnectionTypes.TCP
                cbConnectionType.SelectedIndex = 0
                tbServerIP.Enabled = True
            Case ConnectionTypes.UDP
                cbConnectionType.SelectedIndex = 1
                tbServerIP.Enabled = False
            Case Else
                cbConnectionType.SelectedIndex = 0
                tbServerIP.Enabled = True
        End Select

        tbServerIP.Text = localRoomSingleton.Current.ServerIPAddress
        numPort.Value = localRoomSingleton.Current.ServerBroadcastPort
        cbRunOnStartAllRooms.Checked = localRoomSingleton.Current.RunOnStartAllRooms
        cbAlertAfterEachMessage.Checked = localRoomSingleton.Current.SendAlertAfterEveryMessage
        ' screen location
        cbCustomLocation.Checked = localRoomSingleton.Current.UseCustomScreenLocation
        ' The custom location panel is visible only while the custom location box is checked.
        pnlCustom.Visible = cbCustomLocation.Checked
        ' At most one preset button is turned orange, the one equal to the stored preset. No
        ' button colour is reset here, so the others keep whatever colour they already have.
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl1a Then bsl1a.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl4a Then bsl4a.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl4b Then bsl4b.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl4c Then bsl4c.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl4d Then bsl4d.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6a Then bsl6a.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6b Then bsl6b.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6c Then bsl6c.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6d Then bsl6d.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6e Then bsl6e.BackColor = Color.Orange
        If localRoomSingleton.Current.PreferredPresetScreenLocation = screenLocations.sl6f Then bsl6f.BackColor = Color.Orange

        nServerScreen.Value = localRoomSingleton.Current.PreferredServerScreenNumber
        nServerX.Value = localRoomSingleton.Current.PreferredServerScreenLeft
        nServerY.Value = localRoomSingleton.Current.PreferredServerScreenTop
        nServerWidth.Value = localRoomSingleton.Current.PreferredServerScreenWidth
        nServerHeight.Value = localRoomSingleton.Current.PreferredServerScreenHeight

        ' SlateGray is passed as the fallback colour for utils.ConvertStringToColor.
        uFontColor.SelectedColor = utils.ConvertStringToColor(localRoomSingleton.Current.PanelColor, Color.SlateGray)
        nClientScreen.Value = localRoomSingleton.Current.PreferredClientScreenNumber
        cbClientSameComputer.Checked = localRoomSingleton.Current.ClientStartOnSameComputer
        cbclientMouseCursorHidden.Checked = localRoomSingleton.Current.clientMouseCursorHidden
        cbClientForceFocus.Checked = localRoomSingleton.Current.clientForceFocus
        cbAutostartServer.Checked = localRoomSingleton.Current.AutomaticallyStartServerOnRun

        nResolutionWidth.Value = localRoomSingleton.Current.Resolution.Width
        nResolutionHeight.Value = localRoomSingleton.Current.Resolution.Height
        ' The resolution combo always starts on its first entry, whatever the stored size is.
        cbResolution.SelectedIndex = 0

        ' Only when both dimensions are 0 is the screen's working area used. A stored 0 x 768 is
        ' kept as it is.
        If nResolutionWidth.Value = 0 And nResolutionHeight.Value = 0 Then
            nResolutionWidth.Value = Screen.FromControl(Me).WorkingArea.Width
            nResolutionHeight.Value = Screen.FromControl(Me).WorkingArea.Height
        End If

        cbEnableAPI.Checked = localRoomSingleton.Current.EnableAPI
        tbAPIPort.Text = localRoomSingleton.Current.APIPort

        cbEnableHAM.Checked = localRoomSingleton.Current.EnableHAM
        tbHamPort.Text = localRoomSingleton.Current.HAMPort
        ' Checked for any positive interval, for example 30, and unchecked for 0 or a negative
        ' value.
        cbEnableSnapshots.Checked = localRoomSingleton.Current.RoomSnapshotIntervalSeconds > 0


        ' The two grids are refreshed last, after every field has been set.
        refreshExternalControllerGrid()
        refreshLanguageGrid()
    End Sub

#End Region


End Class
