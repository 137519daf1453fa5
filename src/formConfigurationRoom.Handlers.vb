' Event handlers and helpers for the room configuration dialog, which edits the single current
' room held by localRoomSingleton. saveSettings copies every control into that room object and
' writes it with saveRoomConfig, and the add, edit and export actions call it first so the stored
' config matches the form before a child dialog or file operation runs. The chosen preset screen
' location is kept as button colour: sizeButtonClick paints one button orange and fills the
' position fields, and saveSettings reads the orange button back. Languages and external
' controllers live in lists on the room object; each change goes through languageUtils or
' externalControllerUtils, and the grid is then rebuilt from the list. A separate handler toggles
' a per-room autostart entry in the Windows Run registry key.
Imports Spire.Pdf
Imports System
Imports System.Drawing
Imports System.Data
Imports System.IO
Imports System.ComponentModel
Imports System.Resources

Partial Public Class formConfigurationRoom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every control into the current room object and persists it with saveRoomConfig,
    ''' returning True once the write is done; callers gate on this result before opening dialogs or
    ''' exporting.
    ''' </summary>
    Private Function saveSettings() As Boolean

        numPort.ForeColor = System.Drawing.SystemColors.WindowText

        'room ID
        localRoomSingleton.Current().RoomName = tbRoomName.Text
        ' With no image chosen, the room gets the marker value DEFAULT instead of an item's text.
        If cbImages.SelectedItem Is Nothing Then
            localRoomSingleton.Current().Image = "DEFAULT"
        Else
            localRoomSingleton.Current().Image = cbImages.SelectedItem.Text
        End If

        'connection type
        Select Case cbConnectionType.SelectedIndex
            ' Index 0 maps to TCP and 1 to UDP; any other index, including -1 when nothing is
            ' selected, falls back to TCP. This matches cbConnectionType_SelectedIndexChanged,
            ' which enables the server IP box only for index 0.
            Case 0
                localRoomSingleton.Current().ConnectionType = ConnectionTypes.TCP
            Case 1
                localRoomSingleton.Current().ConnectionType = ConnectionTypes.UDP
            Case Else
                localRoomSingleton.Current().ConnectionType = ConnectionTypes.TCP
        End Select

        localRoomSingleton.Current().ServerIPAddress = tbServerIP.Text
        ' Convert.ToInt32 turns the Decimal control value into an Integer, rounding any fraction
        ' to a whole number.
        localRoomSingleton.Current().ServerBroadcastPort = Convert.ToInt32(numPort.Value)

        localRoomSingleton.Current().RunOnStartAllRooms = cbRunOnStartAllRooms.Checked
        localRoomSingleton.Current().SendAlertAfterEveryMessage = cbAlertAfterEachMessage.Checked

        localRoomSingleton.Current().UseCustomScreenLocation = cbCustomLocation.Checked

        ' The preset is read back from button colour. sizeButtonClick leaves just the clicked
        ' button Orange; if several were orange, the last matching line below would win, and if
        ' none is, the stored preset is left unchanged.
        If bsl1a.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl1a

        If bsl4a.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl4a
        If bsl4b.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl4b
        If bsl4c.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl4c
        If bsl4d.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl4d

        If bsl6a.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6a
        If bsl6b.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6b
        If bsl6c.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6c
        If bsl6d.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6d
        If bsl6e.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6e
        If bsl6f.BackColor = Color.Orange Then localRoomSingleton.Current().PreferredPresetScreenLocation = screenLocations.sl6f

        localRoomSingleton.Current().PreferredServerScreenNumber = Convert.ToInt32(nServerScreen.Value)
        localRoomSingleton.Current().PreferredServerScreenLeft = Convert.ToInt32(nServerX.Value)
        localRoomSingleton.Current().PreferredServerScreenTop = Convert.ToInt32(nServerY.Value)
        localRoomSingleton.Current().PreferredServerScreenWidth = Convert.ToInt32(nServerWidth.Value)
        localRoomSingleton.Current().PreferredServerScreenHeight = Convert.ToInt32(nServerHeight.Value)

        ' The colour is stored as the decimal string of its ARGB value, e.g. opaque red gives
        ' -65536. An ARGB of zero, which the empty colour set by the Automatic button yields, is
        ' stored as the name SlateGray instead.
        Dim sColor As String = uFontColor.SelectedColor.ToArgb.ToString
        If Not sColor = 0 Then
            sColor = uFontColor.SelectedColor.ToArgb.ToString
        Else
            sColor = "SlateGray"
        End If
        localRoomSingleton.Current().PanelColor = sColor

        localRoomSingleton.Current().PreferredClientScreenNumber = Convert.ToInt32(nClientScreen.Value)
        localRoomSingleton.Current().ClientStartOnSameComputer = cbClientSameComputer.Checked
        localRoomSingleton.Current().clientMouseCursorHidden = cbclientMouseCursorHidden.Checked
        localRoomSingleton.Current().clientForceFocus = cbClientForceFocus.Checked
        localRoomSingleton.Current().AutomaticallyStartServerOnRun = cbAutostartServer.Checked

        ' Resolution is kept as a Size built from the width and height fields, which
        ' cbResolution_SelectedIndexChanged may have filled from a preset.
        localRoomSingleton.Current().Resolution = New Size(Convert.ToInt32(nResolutionWidth.Value), Convert.ToInt32(nResolutionHeight.Value))

        localRoomSingleton.Current().EnableAPI = cbEnableAPI.Checked
        ' The API and HAM ports are stored as the raw text of their boxes, with no numeric
        ' conversion here.
        localRoomSingleton.Current().APIPort = tbAPIPort.Text

        localRoomSingleton.Current().EnableHAM = cbEnableHAM.Checked
        localRoomSingleton.Current().HAMPort = tbHamPort.Text

        ' The checkbox switches only between a fixed 60-second interval and 0; no other interval
        ' can be set from this form.
        If cbEnableSnapshots.Checked Then
            localRoomSingleton.Current().RoomSnapshotIntervalSeconds = 60
        Else
            localRoomSingleton.Current().RoomSnapshotIntervalSeconds = 0
        End If

        ' Everything above changes only the in-memory room; this call writes it out.
        localRoomSingleton.saveRoomConfig()

        Return True
    End Function

    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sLink As String = "http://www.product-home.example"
        Process.Start(sLink)
    End Sub

    Private Sub formConfigurationRoom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 opens the help file through FileUtils.
        If e.KeyCode = Keys.F1 Then FileUtils.LoadHelpFile()
    End Sub

    Private Sub btnImportRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportRoom.Click
        ' After a successful import, the room editor is started for the same slot and this process
        ' ends, so nothing else on this form is saved afterward.
        If FileUtils.ImportRoom() Then
            'give the editor something to start with...
            FileUtils.StartRoomEditor(CStr(startupParametersSingleton.Current().Slot))
            Application.Exit()
            ' Under mono, Application.Exit run inside this dialog's loop ends only that loop, so the
            ' process is ended here.
            Environment.Exit(0)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all eleven preset buttons. It makes the clicked button the only orange
    ''' one, which is the state saveSettings reads back. It then asks graphicsUtils for that
    ''' preset's position and size on the chosen server screen and writes them into the four server
    ''' geometry fields.
    ''' </summary>
    Private Sub sizeButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsl4d.Click, bsl4c.Click, bsl4b.Click, bsl4a.Click, bsl6f.Click, bsl6e.Click, bsl6d.Click, bsl6c.Click, bsl6b.Click, bsl6a.Click, bsl1a.Click

        Dim cButton As Button = CType(sender, Button)

        'reset all
        bsl1a.BackColor = Color.SlateGray

        bsl4a.BackColor = Color.SlateGray
        bsl4b.BackColor = Color.SlateGray
        bsl4c.BackColor = Color.SlateGray
        bsl4d.BackColor = Color.SlateGray

        bsl6a.BackColor = Color.SlateGray
        bsl6b.BackColor = Color.SlateGray
        bsl6c.BackColor = Color.SlateGray
        bsl6d.BackColor = Color.SlateGray
        bsl6e.BackColor = Color.SlateGray
        bsl6f.BackColor = Color.SlateGray

        cButton.BackColor = Color.Orange

        Dim screenLocation As screenLocations = screenLocations.slUnknown
        ' The name is upper-cased so matching does not depend on the designer's casing, e.g. BSL4C
        ' maps to sl4c. An unlisted name leaves slUnknown.
        Select Case cButton.Name.ToUpper
            Case "BSL1A"
                screenLocation = screenLocations.sl1a
            Case "BSL4A"
                screenLocation = screenLocations.sl4a
            Case "BSL4B"
                screenLocation = screenLocations.sl4b
            Case "BSL4C"
                screenLocation = screenLocations.sl4c
            Case "BSL4D"
                screenLocation = screenLocations.sl4d
            Case "BSL6A"
                screenLocation = screenLocations.sl6a
            Case "BSL6B"
                screenLocation = screenLocations.sl6b
            Case "BSL6C"
                screenLocation = screenLocations.sl6c
            Case "BSL6D"
                screenLocation = screenLocations.sl6d
            Case "BSL6E"
                screenLocation = screenLocations.sl6e
            Case "BSL6F"
                screenLocation = screenLocations.sl6f
        End Select

        ' The template depends on both the preset and the current nServerScreen value. Changing
        ' the screen number later does not recalculate these fields until a preset button is
        ' clicked again.
        Dim z As screenSizeTemplate = graphicsUtils.getScreenSizeTemplate(Convert.ToInt32(nServerScreen.Value), screenLocation, Me)

        ' NumericUpDown accepts only values between its Minimum and Maximum, so the template's
        ' coordinates and size must fall inside those ranges.
        nServerX.Value = z.p.X
        nServerY.Value = z.p.Y
        nServerWidth.Value = z.s.Width
        nServerHeight.Value = z.s.Height

    End Sub

    ''' <summary>
    ''' Parses a preset entry of the form WIDTHxHEIGHT followed by a space and more text. For
    ''' 1920x1080 HD, the upper-cased first token 1920X1080 splits on X into 1920 and 1080, and both
    ''' parts must be numeric for CInt. CUSTOM, entries without a space, and first tokens without an
    ''' X leave the fields untouched so the user can type them.
    ''' </summary>
    Private Sub cbResolution_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbResolution.SelectedIndexChanged
        Dim sResolution As String = cbResolution.SelectedItem.ToString.ToUpper
        If Not sResolution.ToUpper = "CUSTOM" Then
            If sResolution.Contains(" ") Then
                'get the numbers
                Dim sFirst As String = sResolution.Split(" "c)(0).Trim
                If sFirst.ToUpper.Contains("X") Then
                    Dim sX As String = sFirst.Split("X"c)(0).Trim
                    Dim sY As String = sFirst.Split("X"c)(1).Trim

                    nResolutionWidth.Value = CInt(sX)
                    nResolutionHeight.Value = CInt(sY)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption from whether the LocalMachine Run key holds a value named ProductName_GUID
    ''' for this room. The null-conditional read treats a missing key the same as a missing value.
    ''' </summary>
    Private Sub setRegToggleButton()
        Dim rk As String = String.Format("{0}_{1}", Application.ProductName, localRoomSingleton.Current().GUID)
        If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)?.GetValue(rk) Is Nothing Then
            btnAutoStart.Text = "Start when Windows starts"
        Else
            btnAutoStart.Text = "Don't start when Windows starts"
        End If
    End Sub

    ''' <summary>
    ''' Toggles the per-room autostart entry: with no value present it offers to create one,
    ''' otherwise to delete it. Either way, the caption is refreshed at the end so it reflects what
    ''' the registry actually holds, even when the write failed.
    ''' </summary>
    Private Sub btnAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoStart.Click

        Dim rk As String = String.Format("{0}_{1}", Application.ProductName, localRoomSingleton.Current().GUID)
        If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)?.GetValue(rk) Is Nothing Then
            If MessageBox.Show("Launch this client automatically when Windows starts?" & vbCrLf & vbCrLf & "Please note that must run this application as administrator to perform this function.", "Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                Try

                    ' Builds the command line the entry runs; slot 3 gives /CLIENT /SLOT;3 after
                    ' the quoted executable path, and the quotes keep a path containing spaces as
                    ' one argument.
                    Dim sParam As String = String.Format("{0} {1}{2}{3}", "/CLIENT", "/SLOT", ";"c, localRoomSingleton.Current().Slot)
                    Dim sValue As String = String.Format("""{0}"" {1}", Application.ExecutablePath, sParam)

                    ' Writing under LocalMachine needs administrator rights; without them the
                    ' exception is logged and shown instead of the confirmation.
                    My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").SetValue(rk, sValue)
                    MessageBox.Show("Automatic launch when Windows starts is now turned ON." & vbCrLf & vbCrLf & "Please keep this in mind the next time you restart your computer.", "Settings", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Catch ex As Exception
                    logUtils.Current.log(ex.Message, False)
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            If MessageBox.Show("Stop automatic launch of this client?" & vbCrLf & vbCrLf & "Please note that must run this application as administrator to perform this function.", "Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' DeleteValue with False raises no error when the value is already gone.
                    My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(rk, False)
                    MessageBox.Show("Automatic launch when Windows starts is now turned OFF.", "Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    logUtils.Current.log(ex.Message, False)
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

        setRegToggleButton()

    End Sub

    ''' <summary>
    ''' For a CheckBox, Click is raised after Checked has toggled, so the panel follows the new
    ''' state.
    ''' </summary>
    Private Sub cbCustomLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCustomLocation.Click
        pnlCustom.Visible = cbCustomLocation.Checked
    End Sub

    ''' <summary>
    ''' The server IP box is editable only for index 0, which saveSettings maps to TCP.
    ''' </summary>
    Private Sub cbConnectionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbConnectionType.SelectedIndexChanged
        If cbConnectionType.SelectedIndex = 0 Then
            tbServerIP.Enabled = True
        Else
            tbServerIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the product web page with the system's default handler for the address.
    ''' </summary>
    Private Sub Label9_Click_1(sender As Object, e As EventArgs) Handles Label9.Click
        Dim sLink As String = "http://www.product-home.example"
        Process.Start(sLink)
    End Sub

    ''' <summary>
    ''' The dialog opens on the current colour; cancelling keeps that colour unchanged.
    ''' </summary>
    Private Sub uFontColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uFontColor.MoreColorsButtonClick
        Dim cd As New ColorDialog
        cd.Color = uFontColor.SelectedColor
        If cd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            uFontColor.SelectedColor = cd.Color
        End If

    End Sub

    ''' <summary>
    ''' Nothing resets the selection to the empty colour, whose ARGB of 0 makes saveSettings store
    ''' SlateGray.
    ''' </summary>
    Private Sub uFontColor_AutomaticButtonClick(sender As Object, e As EventArgs) Handles uFontColor.AutomaticButtonClick
        uFontColor.SelectedColor = Nothing
    End Sub

    ''' <summary>
    ''' Both buttons call the same screen-number display.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        graphicsUtils.showScreenNumbers()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        graphicsUtils.showScreenNumbers()
    End Sub

    ''' <summary>
    ''' Rebuilds the controller grid from scratch in the room list's order. The ID column written
    ''' here is the key that edit, remove and the move actions later read.
    ''' </summary>
    Private Sub refreshExternalControllerGrid()
        gExternalControllers.ClearItems()
        For Each o As externalController In localRoomSingleton.Current().ExternalControllers
            Dim r As Janus.Windows.GridEX.GridEXRow = gExternalControllers.AddItem()
            r.BeginEdit()
            r.Cells("ID").Value = o.ID
            r.Cells("Description").Value = o.Description
            r.Cells("Connection").Value = o.ExternalControllerConnectionType
            r.Cells("Port").Value = o.ExternalControllerConnectionPort
            r.Cells("Enabled").Value = o.Enabled
            r.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the language grid from the room's list. The Language column is the lookup text for
    ''' edit and remove, and SortOrder is the position the move actions swap.
    ''' </summary>
    Private Sub refreshLanguageGrid()
        GridEX1.ClearItems()
        For Each o As roomLanguage In localRoomSingleton.Current().SupportedLanguages
            Dim r As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem()
            r.BeginEdit()
            r.Cells("ISO").Value = o.lang.ISO
            r.Cells("Language").Value = o.lang.languageName
            r.Cells("SortOrder").Value = o.sortOrder
            r.EndEdit()
        Next
    End Sub

    Private Sub btnAddLanguage_Click(sender As Object, e As EventArgs) Handles btnAddLanguage.Click
        addLanguage()
    End Sub

    Private Sub btnRemoveLanguage_Click(sender As Object, e As EventArgs) Handles btnRemoveLanguage.Click
        removeLanguage()
    End Sub

    ''' <summary>
    ''' Saves first so the room config is current before the chooser opens. An empty choice, or a
    ''' language the room already has, ends without change. A new one is appended with the next sort
    ''' order (2 languages give sortOrder 3), then saved, shown in the grid and opened in the
    ''' editor.
    ''' </summary>
    Private Sub addLanguage()
        If Not saveSettings() Then Exit Sub
        Dim fcl As New formChooseLanguage
        If fcl.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If fcl.selectedLanguage = "" Then Exit Sub
            Dim rLanguage As roomLanguage = languageUtils.findRoomLanguageByString(fcl.selectedLanguage)
            If rLanguage Is Nothing Then
                rLanguage = New roomLanguage
                rLanguage.lang = languageUtils.findLanguageByString(fcl.selectedLanguage)
                rLanguage.sortOrder = (localRoomSingleton.Current().SupportedLanguages.Count + 1)
                localRoomSingleton.Current().SupportedLanguages.Add(rLanguage)
                saveSettings()
                refreshLanguageGrid()
                editLanguageForm(rLanguage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the selected row's language by its upper-cased name and opens the editor on it;
    ''' with no row selected, nothing happens.
    ''' </summary>
    Private Sub editLanguage()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        Dim selectedLanguage As String = CStr(GridEX1.GetRow.Cells("Language").Value).ToUpper
        Dim rLanguage As roomLanguage = languageUtils.findRoomLanguageByString(selectedLanguage)
        editLanguageForm(rLanguage)
    End Sub

    ''' <summary>
    ''' prepareLanguage runs before ShowDialog so the editor opens on this language.
    ''' </summary>
    Private Sub editLanguageForm(ByVal rl As roomLanguage)
        Dim fle As New formLanguageEditor
        fle.prepareLanguage(rl)
        fle.ShowDialog()
    End Sub

    ''' <summary>
    ''' After confirmation, languageUtils removes the language by name, and the grid is rebuilt from
    ''' the updated list.
    ''' </summary>
    Private Sub removeLanguage()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        Dim selectedLanguage As String = CStr(GridEX1.GetRow.Cells("Language").Value).ToUpper
        If MessageBox.Show(String.Format("Remove language {0}?" & vbCrLf & "All associated language references and resources will be removed.", selectedLanguage), "Remove language", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            languageUtils.removeRoomLanguageString(selectedLanguage)
            refreshLanguageGrid()
        End If
    End Sub

    ''' <summary>
    ''' Sort orders start at 1, so row 1 cannot move up; otherwise the row swaps with the order one
    ''' lower, e.g. 3 swaps with 2.
    ''' </summary>
    Private Sub moveUpLanguage()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        Dim iCurrent As Integer = CInt(GridEX1.GetRow.Cells("SortOrder").Value)
        Dim iTarget As Integer = iCurrent - 1
        If iTarget < 1 Then Exit Sub
        switchLanguageSortorder(iCurrent, iTarget)
    End Sub

    ''' <summary>
    ''' The last position equals the grid's row count, so with 4 rows a language at 4 stays put;
    ''' otherwise it swaps with the next order.
    ''' </summary>
    Private Sub moveDownLanguage()
        If GridEX1.GetRow() Is Nothing Then Exit Sub
        Dim iCurrent As Integer = CInt(GridEX1.GetRow.Cells("SortOrder").Value)
        Dim iTarget As Integer = iCurrent + 1
        If iTarget > GridEX1.RowCount Then Exit Sub
        switchLanguageSortorder(iCurrent, iTarget)
    End Sub

    ''' <summary>
    ''' Converts the Object parameters with CInt before the swap, then rebuilds the grid so the new
    ''' order shows.
    ''' </summary>
    Private Sub switchLanguageSortorder(ByVal iCurrent As Object, ByVal iTarget As Object)
        languageUtils.switchRoomLanguageSortOrder(CInt(iCurrent), CInt(iTarget))
        refreshLanguageGrid()
    End Sub

    Private Sub GridEX1_DoubleClick(sender As Object, e As EventArgs) Handles GridEX1.DoubleClick
        editLanguage()
    End Sub

    ''' <summary>
    ''' Language context menu items 1 to 5 route to add, remove, move up, move down and edit, the
    ''' same helpers the buttons and double-click use.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        addLanguage()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        removeLanguage()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        moveUpLanguage()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        moveDownLanguage()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        editLanguage()
    End Sub

    ''' <summary>
    ''' Saves first so the exported ZIP holds the settings currently on the form; the message
    ''' appears only when SaveRoom reports success.
    ''' </summary>
    Private Sub btnExportRoom_Click(sender As Object, e As EventArgs) Handles btnExportRoom.Click
        If Not saveSettings() Then Exit Sub
        If FileUtils.SaveRoom() Then
            MessageBox.Show("Room ZIP file successfully saved!", "Room saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnAddExternalController_Click(sender As Object, e As EventArgs) Handles btnAddExternalController.Click
        addExternalController()
    End Sub

    Private Sub btnRemoveExternalController_Click(sender As Object, e As EventArgs) Handles btnRemoveExternalController.Click
        removeExternalController()
    End Sub

    ''' <summary>
    ''' Saves, then prepares a new controller whose ID is the current count plus one (2 controllers
    ''' give ID 3), with the default port from externalControllerUtils. Only on OK is the dialog's
    ''' returned controller added, saved and shown; cancelling discards it.
    ''' </summary>
    Private Sub addExternalController()
        If Not saveSettings() Then Exit Sub
        Dim fec As New formExternalController
        Dim ec As New externalController
        ec.ID = (localRoomSingleton.Current().ExternalControllers.Count + 1)
        ec.ExternalControllerConnectionPort = externalControllerUtils.getExternalControllerDefaultPort()
        fec.prepareEC(ec)
        If fec.ShowDialog() = Windows.Forms.DialogResult.OK Then
            localRoomSingleton.Current().ExternalControllers.Add(fec.returnEC)
            saveSettings()
            refreshExternalControllerGrid()
        End If
    End Sub

    ''' <summary>
    ''' The grid's ID cell is the key used to find the controller in the room list.
    ''' </summary>
    Private Sub editExternalController()
        If gExternalControllers.GetRow() Is Nothing Then Exit Sub
        Dim iID As Integer = CInt(gExternalControllers.GetRow.Cells("ID").Value)
        Dim ec As externalController = externalControllerUtils.findExternalControllerByID(iID)
        editExternalControllerForm(ec)
    End Sub

    ''' <summary>
    ''' On OK, the controller with the returned ID is removed and the returned one is added, so the
    ''' edit replaces the old entry; the room is then saved and the grid rebuilt.
    ''' </summary>
    Private Sub editExternalControllerForm(ByVal ec As externalController)
        Dim fec As New formExternalController
        fec.prepareEC(ec)
        If fec.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'remove external controller
            externalControllerUtils.removeExternalController(fec.returnEC.ID)
            'add updated external controller
            localRoomSingleton.Current().ExternalControllers.Add(fec.returnEC)
            saveSettings()
            refreshExternalControllerGrid()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, the controller is removed by ID and the room is saved so the removal
    ''' persists.
    ''' </summary>
    Private Sub removeExternalController()
        If gExternalControllers.GetRow() Is Nothing Then Exit Sub
        Dim iID As Integer = CInt(gExternalControllers.GetRow.Cells("ID").Value)
        If MessageBox.Show(String.Format("Remove external controller {0}?", iID), "Remove external controller", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            'remove external controller
            externalControllerUtils.removeExternalController(iID)
            saveSettings()
            refreshExternalControllerGrid()
        End If
    End Sub

    ''' <summary>
    ''' IDs double as positions here: ID 1 cannot move up; any other ID swaps with the one below it.
    ''' </summary>
    Private Sub moveUpExternalController()
        If gExternalControllers.GetRow() Is Nothing Then Exit Sub
        Dim iCurrent As Integer = CInt(gExternalControllers.GetRow.Cells("ID").Value)
        Dim iTarget As Integer = iCurrent - 1
        If iTarget < 1 Then Exit Sub
        switchExternalControllerSortorder(iCurrent, iTarget)
    End Sub

    ''' <summary>
    ''' With N rows, ID N cannot move down; e.g. 3 rows leave ID 3 in place.
    ''' </summary>
    Private Sub moveDownExternalController()
        If gExternalControllers.GetRow() Is Nothing Then Exit Sub
        Dim iCurrent As Integer = CInt(gExternalControllers.GetRow.Cells("ID").Value)
        Dim iTarget As Integer = iCurrent + 1
        If iTarget > gExternalControllers.RowCount Then Exit Sub
        switchExternalControllerSortorder(iCurrent, iTarget)
    End Sub

    ''' <summary>
    ''' Delegates the swap to externalControllerUtils and rebuilds the grid to show the new order.
    ''' </summary>
    Private Sub switchExternalControllerSortorder(ByVal iCurrent As Object, ByVal iTarget As Object)
        externalControllerUtils.switchExternalControllerSortOrder(CInt(iCurrent), CInt(iTarget))
        refreshExternalControllerGrid()
    End Sub

    ''' <summary>
    ''' Controller context menu items 6 to 10 route to add, edit, remove, move up and move down, the
    ''' same helpers the buttons and double-click use.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        addExternalController()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        editExternalController()
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        removeExternalController()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        moveUpExternalController()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        moveDownExternalController()
    End Sub

    Private Sub gExternalControllers_DoubleClick(sender As Object, e As EventArgs) Handles gExternalControllers.DoubleClick
        editExternalController()
    End Sub

    ''' <summary>
    ''' Copies the label's text to the clipboard.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs)
        Clipboard.SetText(Label3.Text)
    End Sub

End Class
