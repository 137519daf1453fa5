' Shows the rooms kept as numbered folders under the base rooms path, one grid row per folder
' filled from that folder's SETTINGS.XML, and starts, edits, configures, reorders, creates and
' deletes them. restart re-reads the activation state and calls refreshRooms, which rebuilds the
' grid and marks each slot FULL, DEMO or ERROR against the licensed slot count in maxSlots.
' GridEX1_FormattingRow colors rows from those markers. Most actions read the slot of the selected
' row, and the ones that open room configuration first free the room singleton and set the startup
' slot. Moves and deletes rename slot folders on disk and then rebuild the grid from the folders,
' so the folder name decides which slot a room holds.
Imports System.IO
Imports System.Net.Mail
Imports System.Xml.Serialization


Public Class formMainMenu
    ''' <summary>
    ''' Set by restart from the activation state; while True, refreshRooms leaves maxSlots
    ''' unchanged.
    ''' </summary>
    Dim demoMode As Boolean = True
    ''' <summary>
    ''' Number of licensed slots. Slots 1 through this value show as FULL, and 0 makes the version
    ''' label red and enables the demo message.
    ''' </summary>
    Dim maxSlots As Integer = 0
    ''' <summary>
    ''' drag, mousex and mousey let the borderless form be moved by dragging its background. The
    ''' offsets are the cursor position relative to the form's corner, taken on mouse down.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Makes the demo message appear at most once for each instance of this form.
    ''' </summary>
    Public demoMessageShown As Boolean = False
    Private Sub formMainMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This Can be Commented Out when Releasing. 
        Text = String.Format("Brisazo Software (v{0})", Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString())
        ' This text is replaced at the end of refreshRooms, which restart calls on the next line.
        lblVersion.Text = Text
        restart()
    End Sub


    ''' <summary>
    ''' prevSlot is the slot text of the room to reselect after the grid is rebuilt. It is empty
    ''' when no row should be reselected.
    ''' </summary>
    Private Sub restart(Optional prevSlot As String = "")

        setFormTitle()

        ' The activation state is read again on every restart, so a change made in the
        ' configuration dialog takes effect after that dialog returns OK.
        If activation.isActivated = True Then
            demoMode = False
        Else
            demoMode = True
        End If
        refreshRooms(prevSlot)

    End Sub

    Private Sub showDemoRoom()
        ' The message is shown only when no slot is licensed, and only once per form instance. The
        ' 15 in the text is only a displayed figure.
        If maxSlots = 0 Then
            If demoMessageShown = False Then
                MessageBox.Show("Thank you for running the Brisazo Software demo." & vbNewLine & _
                                String.Format("Please purchase the full version to remove the {0} minute session limitation on rooms.", _
                                              15), "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
                demoMessageShown = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds every row from disk. Folders whose names are not numeric are skipped, including the
    ''' "_TEMP" folders that switchRooms makes while swapping.
    ''' </summary>
    Private Sub refreshRooms(Optional prevSlot As String = "")
        GridEX1.ClearItems()
        Dim Slot As Integer = 1


        If demoMode = False Then
            ' Outside demo mode the licensed count comes from the activation. In demo mode
            ' maxSlots keeps its current value.
            maxSlots = activation.activationCount
        End If

        Dim messagestr As String = ""
        If maxSlots = 0 Then
            messagestr = "No licenses registered. Click HERE to purchase a license."
            lblVersion.BackColor = Color.Red
        Else
            lblVersion.BackColor = Color.Transparent

        End If

        Dim currentRow As Janus.Windows.GridEX.GridEXRow = Nothing
        Dim slotCount As Integer = 0
        ' The grid rows come out in the order of this folder listing. getHighestEmptySlot and the
        ' move and delete handlers rely on that order being ascending slot order.
        For Each dir As String In Directory.GetDirectories(FileUtils.GetBaseRoomsPath)

            Dim di As New IO.DirectoryInfo(dir)

            If IsNumeric(di.Name) Then
                ' Valid slot. 
                Dim licenseStr As String = "DEMO"

                Dim slotInt As Integer = di.Name
                ' Example: with maxSlots 3 and folders 1, 2 and 5, slots 1 and 2 are FULL and
                ' counted, and slot 5 is DEMO. The label then reads "2 of 3 room licenses in use".
                If slotInt > 0 And slotInt <= maxSlots Then
                    licenseStr = "FULL"
                    slotCount += 1
                End If

                Dim Image As String = ""
                Dim roomStr As String = ""
                Dim colStr As String = ""
                Dim port As String = ""
                Dim same As Boolean = False
                Dim start As Boolean = False
                Dim pixDir As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath) & FileUtils.Slash(CStr(slotInt))


                ' pixDir ends with a separator because both parts pass through Slash, so the file
                ' name is appended directly.
                Dim settingsFile As String = pixDir & "SETTINGS.XML"
                Dim retrieved As Boolean = False
                If File.Exists(settingsFile) = True Then
                    Dim reader As New StreamReader(settingsFile)
                    Try
                        Dim room = New localRoomObject
                        Dim xmlParser As XmlSerializer = New XmlSerializer(room.GetType)
                        room = xmlParser.Deserialize(reader)
                        roomStr = room.RoomName
                        Image = room.Image
                        colStr = room.PanelColor
                        port = room.ServerBroadcastPort
                        same = room.ClientStartOnSameComputer
                        start = room.RunOnStartAllRooms
                        retrieved = True

                    Catch ex As Exception
                        logUtils.Current.log(String.Format("An error occured while writing to file ({0})", settingsFile) & vbNewLine & _
                                             "Please make sure you have sufficient rights to access this folder." _
                                             & vbNewLine & ex.Message, True)
                    Finally
                        ' Closing in Finally releases the file handle even when deserialization
                        ' fails, so the folder can still be renamed or deleted later.
                        reader.Close()
                    End Try
                End If

                ' ERROR replaces FULL or DEMO whenever the settings file is missing or unreadable.
                ' slotCount has already counted the slot by this point.
                If retrieved = False Then
                    licenseStr = "ERROR"
                End If


                Dim row As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem
                row.BeginEdit()
                row.Cells("slot").Value = slotInt
                row.Cells("license").Value = licenseStr
                row.Cells("name").Value = roomStr
                ' The color cell holds no text; FormattingRow paints it from colorString.
                row.Cells("color").Value = ""
                row.Cells("colorString").Value = colStr
                row.Cells("port").Value = port
                row.Cells("same").Value = same
                row.Cells("start").Value = start

                row.Cells("myImage").Value = Image
                row.EndEdit()

                ' prevSlot is compared as text, so it must match the folder number exactly, with
                ' no padding.
                If CStr(slotInt) = prevSlot Then currentRow = row
            End If
        Next

        If currentRow IsNot Nothing Then
            ' The previous room is selected and scrolled into view before setbuttons runs, so the
            ' buttons reflect that row.
            GridEX1.SelectedItems.Add(currentRow.Position)
            GridEX1.MoveTo(currentRow)
        End If

        setbuttons()

        ' When maxSlots is 0, the message set earlier ("No licenses registered...") is kept, and
        ' the label stays red.
        If maxSlots > 0 Then
            If maxSlots = 1 Then
                messagestr = String.Format("{0} room license", maxSlots)
            Else
                messagestr = String.Format("{1} of {0} room licenses in use", maxSlots, slotCount)
            End If

            lblVersion.ForeColor = Color.White
        End If
        lblVersion.Text = String.Format("Brisazo Software (v{0})", Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()) & " - " & messagestr
    End Sub
    Private Sub formMainMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            FileUtils.LoadHelpFile()
        End If

    End Sub

    Private Sub formMainMenu_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub formMainMenu_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If

    End Sub

    Private Sub formMainMenu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
    End Sub
    Private Sub setFormTitle()

        Text = String.Format("Brisazo server (v{0})", Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString())

    End Sub
    Private Sub lClose_Click(sender As Object, e As EventArgs) Handles lClose.Click

        Application.Exit()

    End Sub


    Private Sub btnStartAllRooms_Click(sender As Object, e As EventArgs) Handles btnStartAllServers.Click
        startAllRooms()
    End Sub
    ''' <summary>
    ''' Opens the room configuration dialog for the selected slot, then restarts with that slot so
    ''' the same row is selected again. Exceptions from the dialog are ignored.
    ''' </summary>
    Private Sub settingsSelectedRoom()


        If GridEX1.GetRow Is Nothing Then Return

        Dim rowIndex As Integer = GridEX1.GetRow.RowIndex
        Dim slot As String = CStr(GridEX1.GetRow.Cells("slot").Value).ToUpper

        ' The singleton is freed and the startup slot is set before Current is read again. newRoom
        ' and deleteRoom use the same order before they touch a room.
        If localRoomSingleton.Current() IsNot Nothing Then
            localRoomSingleton.Free()
        End If
        startupParametersSingleton.Current().Slot = slot
        Dim name As String = localRoomSingleton.Current.RoomName


        Try
            Dim editRoom As New formConfigurationRoom
            editRoom.ShowDialog()
            restart(slot)


        Catch ex As Exception
            ' Do nothing. 
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first slot number missing from the ascending sequence of grid rows, or one past
    ''' the last slot if there is no gap. Examples: rows 1, 2, 4 return 3; rows 1, 2, 3 return 4; no
    ''' rows return 1.
    ''' </summary>
    Private Function getHighestEmptySlot() As String
        Dim highestSlot As Integer = 1
        Dim currentSlot As Integer = 1
        For Each r As Janus.Windows.GridEX.GridEXRow In GridEX1.GetRows
            Try

                ' A row whose slot cell is empty, or cannot be converted, is skipped by the empty
                ' Catch. Such a row does not end the sequence.
                If r.Cells("slot").Value IsNot Nothing Then
                    highestSlot = r.Cells("slot").Value
                    If highestSlot = currentSlot Then
                        ' All good so far.
                        currentSlot += 1
                    Else
                        Return currentSlot
                    End If
                End If

            Catch
            End Try

        Next

        ' currentSlot above 1 means at least one row matched, so highestSlot holds the last slot
        ' and the next one is free.
        If currentSlot > 1 Then
            highestSlot += 1
        End If

        Return highestSlot
    End Function
    Private Sub newRoom()

        ' Nine rooms is the ceiling; the color table below covers only slots 1 to 9.
        If GridEX1.RowCount = 9 Then

            logUtils.Current.log("Maximum number of rooms (9) has been reached.", True)

            Exit Sub
        End If

        Dim Slot As String = getHighestEmptySlot()
        Dim mycontrolPort As String = constants.DEFAULT_ServerBroadcastPort
        Dim myUdpPort As String = constants.DEFAULT_MicrophoneUdpPort

        ' TrimEnd removes every trailing "1" before the slot number is appended. For example, a
        ' default of "7001" becomes "7003" for slot 3, and "7011" would become "703".
        mycontrolPort = mycontrolPort.TrimEnd("1") & Slot
        myUdpPort = myUdpPort.TrimEnd("1") & Slot

        Dim roomColor As String = "SlateGray"
        ' Any slot outside 1 to 9 keeps SlateGray.
        Select Case Slot
            Case "1"
                roomColor = "SlateGray"
            Case "2"
                roomColor = "SteelBlue"
            Case "3"
                roomColor = "DarkGreen"
            Case "4"
                roomColor = "Maroon"
            Case "5"
                roomColor = "DarkOrange"
            Case "6"
                roomColor = "Plum"
            Case "7"
                roomColor = "Gold"
            Case "8"
                roomColor = "IndianRed"
            Case "9"
                roomColor = "BurlyWood"
        End Select

        If localRoomSingleton.Current() IsNot Nothing Then
            localRoomSingleton.Free()
        End If
        startupParametersSingleton.Current().Slot = Slot
        ' The room name comes from the singleton's current name with the slot number appended, for
        ' example "Room 4" if that name is "Room".
        Dim roomName As String = String.Format("{0} {1}", localRoomSingleton.Current.RoomName, Slot)

        localRoomSingleton.Current.RoomName = roomName

        localRoomSingleton.Current.ServerBroadcastPort = mycontrolPort
        localRoomSingleton.Current.MicrophoneUdpPort = myUdpPort
        localRoomSingleton.Current.PanelColor = roomColor
        localRoomSingleton.Current.SavedVersion = ERSVersions.v41

        ' Only licensed slots are flagged to launch with "start all rooms".
        If CDbl(Slot) <= maxSlots Then
            localRoomSingleton.Current.RunOnStartAllRooms = True
        End If

        Try
            Dim editRoom As New formConfigurationRoom
            Dim res As DialogResult = editRoom.ShowDialog
            ' On OK the grid moves to its last row; restart then rebuilds the grid without a slot
            ' to reselect.
            If res = Windows.Forms.DialogResult.OK Then
                GridEX1.MoveLast()
            End If

            restart()
        Catch ex As Exception
            ' Do nothing. 
        End Try


    End Sub
    ''' <summary>
    ''' If no room is flagged to start, this starts the selected room muted and the menu stays open.
    ''' Otherwise it starts every flagged room with mute and multi set, then exits the application.
    ''' </summary>
    Private Sub startAllRooms()

        Dim count As Integer = 0
        For Each r As Janus.Windows.GridEX.GridEXRow In GridEX1.GetRows
            If r.Cells("start").Value Then
                count += 1
            End If
        Next



        If count = 0 Then
            startSelectedRoom(True)
        Else
            ' The first start closes this menu (Application.Exit disposes the grid), so the flagged
            ' rooms are read before it.
            For Each r In GridEX1.GetRows.Where(Function(x) x.Cells("start").Value).Select(Function(x) {x.Cells("slot").Value, x.Cells("same").Value}).ToList
                ' Each entry is {slot, same}, taken from the grid while it still existed.
                FileUtils.StartRoomServer(r(0), r(1), True, True)
            Next

            Application.Exit()
        End If


    End Sub
    ''' <summary>
    ''' doMute is passed through to startGridExRoom, where a same-computer room is muted regardless.
    ''' </summary>
    Private Sub startSelectedRoom(doMute As Boolean)
        ' Start the room in GridEX1.GetRow
        showDemoRoom()

        startGridExRoom(GridEX1.GetRow, False, doMute)

    End Sub
    Private Sub editSelectedRoom()
        ' Start the room in GridEX1.GetRow
        showDemoRoom()
        startGridExRoom(GridEX1.GetRow, True, False)
    End Sub
    ''' <summary>
    ''' The client is started by slot alone. Any exception is ignored, so a failed start leaves the
    ''' menu unchanged.
    ''' </summary>
    Private Sub startSelectedRoomClient()
        ' Start the room in GridEX1.GetRow
        Try

            If GridEX1.GetRow Is Nothing Then Return
            Dim slot As String = CStr(GridEX1.GetRow.Cells("slot").Value).ToUpper

            FileUtils.StartRoomClient(slot)

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' doEdit chooses the room editor over the server. When doEdit is True, doMute and doMulti are
    ''' not used. A missing row, or any failure, returns without feedback.
    ''' </summary>
    Private Sub startGridExRoom(row As Janus.Windows.GridEX.GridEXRow, doEdit As Boolean, doMute As Boolean, Optional doMulti As Boolean = False)
        ' Start the room in GridEX1.GetRow

        Try
            If row Is Nothing Then Return
            Dim slot As String = CStr(row.Cells("slot").Value).ToUpper
            Dim SameComputer As Boolean = row.Cells("same").Value
            ' A room whose client runs on the same computer is always started muted.
            If SameComputer Then doMute = True

            If doEdit = False Then
                FileUtils.StartRoomServer(slot, SameComputer, doMute, doMulti)


            Else
                FileUtils.StartRoomEditor(slot)
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnConfiguration_Click(sender As Object, e As EventArgs) Handles btnConfiguration.Click

        Try
            Dim configuration As New formConfiguration
            Dim res As DialogResult = configuration.ShowDialog()
            ' The dialog is disposed before the result is checked, because only the saved
            ' DialogResult is needed. The grid is rebuilt only on OK.
            configuration.Dispose()
            If res = Windows.Forms.DialogResult.OK Then
                restart()
            End If
        Catch ex As Exception
            ' Do nothing. 
        End Try

    End Sub

    Private Sub btnStartRoom_Click(sender As Object, e As EventArgs) Handles btnStartServer.Click

        startSelectedRoom(True)

    End Sub
    Private Sub btnRoomSettings_Click(sender As Object, e As EventArgs)
        settingsSelectedRoom()
    End Sub




    Private Sub GridEX1_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX1.FormattingRow


        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Rows with no image name use the "DEFAULT" image.
            Dim Image As String = e.Row.Cells("myImage").Value
            If Image Is Nothing Then Image = "DEFAULT"
            e.Row.Cells("img").Image = reslib.getGenreImage(Image)


            If e.Row.Cells("license").Value IsNot Nothing Then
                Dim status As String = CStr(e.Row.Cells("license").Value).ToUpper
                Select Case status
                    Case "FULL"
                        ' Active
                        Dim style As New Janus.Windows.GridEX.GridEXFormatStyle()
                        style.BackColor = Color.DarkGreen
                        style.ForeColor = Color.White
                        e.Row.Cells("license").FormatStyle = style
                    Case "DEMO"
                        Dim style As New Janus.Windows.GridEX.GridEXFormatStyle()
                        style.BackColor = Color.Maroon
                        style.ForeColor = Color.White
                        e.Row.Cells("license").FormatStyle = style
                        'It's demo 
                    Case "ERROR"
                        ' No settings file.

                        Dim style As New Janus.Windows.GridEX.GridEXFormatStyle()
                        style.BackColor = Color.Red
                        style.ForeColor = Color.White
                        ' ERROR colors the whole row, whereas FULL and DEMO color only the license
                        ' cell.
                        e.Row.RowStyle = style

                End Select


            End If


            If e.Row.Cells("colorString").Value IsNot Nothing Then
                Dim colnam As String = CStr(e.Row.Cells("colorString").Value).ToUpper
                Dim style3 As New Janus.Windows.GridEX.GridEXFormatStyle()
                style3.BackgroundGradientMode = Janus.Windows.GridEX.BackgroundGradientMode.ForwardDiagonal
                ' The gradient uses the stored color name, with SlateGray given as the default,
                ' the same base color that newRoom assigns to slot 1.
                style3.BackColorGradient = utils.ConvertStringToColor(colnam, Color.SlateGray)

                e.Row.Cells("color").FormatStyle = style3
            End If


        End If

    End Sub

    Private Sub btnEditRoom_Click(sender As Object, e As EventArgs) Handles btnEditRoom.Click

        editSelectedRoom()

    End Sub
    ''' <summary>
    ''' With no row selected, every action is disabled. A row marked ERROR allows only delete, since
    ''' its settings could not be read.
    ''' </summary>
    Private Sub setbuttons()
        ' Starts off disabled. 
        Dim EnabledStart As Boolean = False
        Dim EnabledDelete As Boolean = False

        If GridEX1.GetRow IsNot Nothing Then
            Dim status As String = CStr(GridEX1.GetRow.Cells("license").Value).ToUpper
            If status <> "ERROR" Then
                EnabledStart = True
                EnabledDelete = True
            Else
                EnabledDelete = True
            End If
        End If

        btnStartServer.Enabled = EnabledStart
        tmStartServer.Enabled = EnabledStart
        btnStartClient.Enabled = EnabledStart
        tmStartClient.Enabled = EnabledStart

        btnEditRoom.Enabled = EnabledStart
        tmEditRoom.Enabled = EnabledStart
        btnRoomSettings.Enabled = EnabledStart
        tmRoomSettings.Enabled = EnabledStart

        tmMoveUp.Enabled = EnabledStart
        tmMoveDown.Enabled = EnabledStart
        tmDeleteRoom.Enabled = EnabledDelete
    End Sub

    Private Sub GridEX1_SelectionChanged(sender As Object, e As EventArgs) Handles GridEX1.SelectionChanged

        setbuttons()

    End Sub

    Private Sub btnNewRoom_Click(sender As Object, e As EventArgs) Handles btnNewRoom.Click
        newRoom()
    End Sub
    ''' <summary>
    ''' Deletes the selected room's folder only if formScriptEditor.DeleteRoom returns True. It then
    ''' shifts every higher slot down by one, so the slot numbers stay contiguous.
    ''' </summary>
    Private Sub deleteRoom()
        If GridEX1.GetRow Is Nothing Then Return

        Dim slot As String = CStr(GridEX1.GetRow.Cells("slot").Value).ToUpper

        If localRoomSingleton.Current() IsNot Nothing Then
            localRoomSingleton.Free()
        End If
        startupParametersSingleton.Current().Slot = slot
        Dim pathname As String = localRoomSingleton.Current.CurrentRoomPath

        Dim deleteConfig As Boolean = formScriptEditor.DeleteRoom
        If deleteConfig Then
            My.Computer.FileSystem.DeleteDirectory(pathname, FileIO.DeleteDirectoryOption.DeleteAllContents)

            'Move all rooms above down one slot.
            Dim maxSlot As Integer = GridEX1.RowCount
            For curSlot As Integer = CInt(slot) To maxSlot - 1
                switchRooms(curSlot + 1, curSlot)
            Next


            refreshRooms()

        End If

    End Sub
    ''' <summary>
    ''' Swaps two slot folders through temporary "_TEMP" names. Either folder may be missing, in
    ''' which case the other folder is simply renamed into the missing slot. deleteRoom relies on
    ''' that to close a gap.
    ''' </summary>
    Private Sub switchRooms(slot1 As Integer, slot2 As Integer)
        Dim temp As String = "_TEMP"
        Dim pixDir1 As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath & slot1)
        Dim pixDir1Temp As String = slot1 & temp
        Dim pixDir1TempPath As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath & slot1 & temp)
        Dim pixDir2 As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath & slot2)
        Dim pixDir2Temp As String = slot2 & temp
        Dim pixDir2TempPath As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath & slot2 & temp)

        If IO.Directory.Exists(pixDir1) Then
            My.Computer.FileSystem.RenameDirectory(pixDir1, pixDir1Temp)
        End If

        If IO.Directory.Exists(pixDir2) Then
            My.Computer.FileSystem.RenameDirectory(pixDir2, pixDir2Temp)
        End If

        If IO.Directory.Exists(pixDir1TempPath) Then
            ' RenameDirectory takes the new name only, not a path, which is why the slot numbers
            ' are passed here rather than full paths.
            My.Computer.FileSystem.RenameDirectory(pixDir1TempPath, slot2)
        End If

        If IO.Directory.Exists(pixDir2TempPath) Then
            My.Computer.FileSystem.RenameDirectory(pixDir2TempPath, slot1)
        End If

        refreshRooms()

    End Sub
    Private Sub lblHelp_Click(sender As Object, e As EventArgs) Handles lblHelp.Click

        FileUtils.LoadHelpFile()

    End Sub

    Private Sub tmStartRoom_Click(sender As Object, e As EventArgs) Handles tmStartServer.Click
        startSelectedRoom(True)
    End Sub
    Private Sub tmStartClient_Click(sender As Object, e As EventArgs) Handles tmStartClient.Click
        startSelectedRoomClient()
    End Sub

    Private Sub tmEditRoom_Click(sender As Object, e As EventArgs) Handles tmEditRoom.Click
        editSelectedRoom()
    End Sub

    Private Sub tmRoomSettings_Click(sender As Object, e As EventArgs) Handles tmRoomSettings.Click
        settingsSelectedRoom()
    End Sub

    Private Sub tmMoveUp_Click(sender As Object, e As EventArgs) Handles tmMoveUp.Click
        If GridEX1.GetRow Is Nothing Then Return

        Dim slot As Integer = GridEX1.GetRow.Cells("slot").Value
        Dim slot2 As Integer = slot - 1
        ' Slot 1 cannot move up.
        If slot2 < 1 Then Return

        switchRooms(slot, slot2)
    End Sub

    Private Sub tmMoveDown_Click(sender As Object, e As EventArgs) Handles tmMoveDown.Click
        If GridEX1.GetRow Is Nothing Then Return

        Dim slot As Integer = GridEX1.GetRow.Cells("slot").Value
        Dim slot2 As Integer = slot + 1
        ' The row count stands in for the highest slot, which holds only while the slots run from
        ' 1 without gaps.
        If slot2 > GridEX1.RowCount Then Return

        switchRooms(slot, slot2)

    End Sub

    Private Sub tmDeleteRoom_Click(sender As Object, e As EventArgs) Handles tmDeleteRoom.Click
        deleteRoom()
    End Sub

    Private Sub tmNewRoom_Click(sender As Object, e As EventArgs) Handles tmNewRoom.Click
        newRoom()
    End Sub

    Private Sub lblVersion_Click(sender As Object, e As EventArgs) Handles lblVersion.Click
        ' Opens the purchase page that the label text points to when no license is registered.
        System.Diagnostics.Process.Start("http://www.gamevendor.example/")
    End Sub

    Private Sub btnStartClient_Click(sender As Object, e As EventArgs) Handles btnStartClient.Click
        startSelectedRoomClient()
    End Sub

    Private Sub GridEX1_DoubleClick(sender As Object, e As EventArgs) Handles GridEX1.DoubleClick
        editSelectedRoom()
    End Sub

    Private Sub btnStats_Click(sender As Object, e As EventArgs) Handles btnStats.Click
        Dim stats As New formStatistics
        stats.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FileUtils.LoadHelpFile()
    End Sub

    ''' <summary>
    ''' This handler, not btnRoomSettings_Click, is the one wired to btnRoomSettings, and it opens
    ''' the room configuration.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnRoomSettings.Click
        settingsSelectedRoom()
    End Sub
End Class
