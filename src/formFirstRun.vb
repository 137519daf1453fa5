' Startup window that reads the activation state, makes sure the room for slot 1 exists on disk,
' and reads that room's settings before the user picks an action. On load and after the
' configuration dialog returns OK, restart sets demoMode and then calls refreshRooms. refreshRooms
' sets maxSlots, which showDemoRoom and newRoom read later. refreshRooms also sets
' sameServerClient, which the server button passes on. The launch buttons start an external
' server, client or editor for slot "1" and then exit the application. The advanced button swaps
' this window for the main menu.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Reflection

Public Class formFirstRun

    Private demoMode As Boolean = True
    ''' <summary>
    ''' Number of licensed slots. It is only set from the activation count when not in demo mode, so
    ''' a demo run keeps it at 0, and 0 means unlicensed everywhere in this class.
    ''' </summary>
    Private maxSlots As Integer = 0
    Private sameServerClient As Boolean = False

    Private drag As Boolean
    ''' <summary>
    ''' Offset from the form's top-left corner to the cursor, captured on mouse down so the form can
    ''' be dragged by its body.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    Private demoMessageShown As Boolean = False

    Private Sub formFirstRun_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' setFormTitle, called from restart below, replaces this title, so only the label keeps
        ' this text until refreshRooms rewrites it.
        Text = String.Format("Brisazo Software (v{0})", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)
        lblVersion.Text = Text

        restart()
    End Sub

    Private Sub restart()

        setFormTitle()
        If activation.isActivated Then
            demoMode = False
        Else
            demoMode = True
        End If
        refreshRooms()
    End Sub

    Private Sub showDemoRoom()
        ' The notice appears only when no slots are licensed, and at most once per form instance
        ' because of demoMessageShown.
        If maxSlots = 0 Then
            If Not demoMessageShown Then
                MessageBox.Show("Thank you for running the Brisazo Software demo." & vbCrLf &
                                String.Format("Please purchase the full version to remove the {0} minute session limitation on rooms.", 15),
                                "Brisazo Software", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                demoMessageShown = True
            End If
        End If
    End Sub

    Private Sub refreshRooms()
        Dim slot = 1

        If Not demoMode Then
            maxSlots = activation.activationCount
        End If

        Dim sClick_Here As String = ""
        If maxSlots = 0 Then
            sClick_Here = "Click HERE to purchase a license."
            lblVersion.BackColor = Color.Red
        Else
            lblVersion.BackColor = Color.Transparent
        End If

        Dim sActivation = "DEMO"
        ' Slot 1 counts as licensed only when maxSlots is at least 1.
        If slot > 0 And slot <= maxSlots Then
            sActivation = "FULL"
        End If

        Dim sRoomFolder As String = FileUtils.Slash(FileUtils.GetBaseRoomsPath) & FileUtils.Slash(CStr(slot))
        ' A missing slot folder gets a default room, written by newRoom. maxSlots must already be
        ' set at this point because newRoom reads it.
        If Not Directory.Exists(sRoomFolder) Then
            newRoom()
        End If
        ' The file name is appended directly to the folder path built above.
        Dim sRoomConfiguration As String = sRoomFolder & "SETTINGS.XML"
        ' Without a settings file, sameServerClient keeps its previous value, which is False on a
        ' fresh form.
        If File.Exists(sRoomConfiguration) Then
            'Read params from config file
            Dim sr As StreamReader = New StreamReader(sRoomConfiguration)
            Try
                Dim roomConfig As New localRoomObject
                Dim x As XmlSerializer = New XmlSerializer(roomConfig.GetType)
                ' Deserialize returns Object, and the assignment relies on implicit conversion to
                ' localRoomObject.
                roomConfig = x.Deserialize(sr)
                sameServerClient = roomConfig.ClientStartOnSameComputer
            Catch ex As Exception
                logUtils.Current.log(String.Format("An error occured while reading from file ({0})", sRoomConfiguration) & vbCrLf &
                    "Please make sure you have sufficient rights to access this folder." & vbCrLf &
                    ex.Message, True)
            Finally
                ' The reader is closed whether or not deserialization failed, so the file is not
                ' left open.
                sr.Close()
            End Try
        End If

        Dim sBuild As String = String.Format("Brisazo Software (v{0})", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)
        If maxSlots > 0 Then
            lblVersion.ForeColor = Color.White
        Else
            sBuild &= " - Purchase license HERE!"
        End If
        lblVersion.Text = sBuild
    End Sub

    Private Sub formFirstRun_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then FileUtils.LoadHelpFile()
    End Sub

    Private Sub formFirstRun_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        drag = True
        ' Example: with the cursor at X 500 and the form's Left at 300, mousex is 200. Moving the
        ' cursor to 520 then sets Left to 320.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub formFirstRun_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub formFirstRun_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        drag = False
    End Sub

    Private Sub setFormTitle()
        Text = String.Format("Brisazo server (v{0})", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)
    End Sub

    Private Sub lClose_Click(sender As Object, e As EventArgs) Handles lClose.Click
        Application.Exit()
    End Sub

    Private Sub newRoom()
        Dim nameSuffix = "1"
        ' TrimEnd strips every trailing 1 before a single suffix is appended. A default of 4001
        ' stays 4001, 4011 becomes 401, and 4000 becomes 40001.
        Dim defaultBroadcastPort As String = CStr(constants.DEFAULT_ServerBroadcastPort).TrimEnd("1"c) & nameSuffix
        Dim defaultMicrophonePort As String = CStr(constants.DEFAULT_MicrophoneUdpPort).TrimEnd("1"c) & nameSuffix
        Dim defaultPanelColor = "SlateGray"

        ' Any room already held is freed before the defaults below are written through Current.
        If Not localRoomSingleton.Current Is Nothing Then localRoomSingleton.Free()

        startupParametersSingleton.Current.Slot = CInt(nameSuffix)
        ' The new room's name is whatever name Current currently holds, followed by a space and
        ' the suffix.
        Dim roomDefaultName = String.Format("{0} {1}", localRoomSingleton.Current.RoomName, nameSuffix)
        localRoomSingleton.Current.RoomName = roomDefaultName
        localRoomSingleton.Current.ServerBroadcastPort = CInt(defaultBroadcastPort)
        localRoomSingleton.Current.MicrophoneUdpPort = CInt(defaultMicrophonePort)
        localRoomSingleton.Current.PanelColor = defaultPanelColor
        localRoomSingleton.Current.Resolution = New Size(Screen.FromControl(Me).WorkingArea.Width,
                              Screen.FromControl(Me).WorkingArea.Height)
        localRoomSingleton.Current.SavedVersion = ERSVersions.v41
        ' Slot 1 is marked to run on start only when it is within the licensed slots. With
        ' maxSlots at 0 the flag is left as it is.
        If CDbl(nameSuffix) <= maxSlots Then
            localRoomSingleton.Current.RunOnStartAllRooms = True
        End If
        localRoomSingleton.saveRoomConfig()
    End Sub

    Private Sub btnConfiguration_Click(sender As Object, e As EventArgs) Handles btnConfiguration.Click
        Try

            Dim formConfiguration As New formConfiguration
            Dim res As DialogResult = formConfiguration.ShowDialog
            ' The dialog is disposed before restart, which re-reads activation and room settings
            ' only when the user confirmed with OK.
            formConfiguration.Dispose()
            If res = DialogResult.OK Then
                restart()
            End If
        Catch ex As Exception
            logUtils.Current.log("An error occured while opening the configuration." & vbCrLf & ex.Message, True)
        End Try
    End Sub

    Private Sub btnStartRoom_Click(sender As Object, e As EventArgs) Handles btnStartServer.Click
        showDemoRoom()

        ' Passes the same-computer flag read from slot 1's settings. The application exits right
        ' after the launch.
        FileUtils.StartRoomServer("1", sameServerClient, True, False)
        Application.Exit()

    End Sub

    Private Sub btnStartClient_Click(sender As Object, e As EventArgs) Handles btnStartClient.Click
        FileUtils.StartRoomClient("1")
        Application.Exit()
    End Sub

    Private Sub btnEditRoom_Click(sender As Object, e As EventArgs) Handles btnEditRoom.Click
        showDemoRoom()

        FileUtils.StartRoomEditor("1")
        Application.Exit()
    End Sub

    Private Sub lblHelp_Click(sender As Object, e As EventArgs) Handles lblHelp.Click
        FileUtils.LoadHelpFile()
    End Sub

    Private Sub lblVersion_Click(sender As Object, e As EventArgs) Handles lblVersion.Click
        Diagnostics.Process.Start("http://www.roomvendor.example/")
    End Sub

    Private Sub btnAdvancedMode_Click(sender As Object, e As EventArgs) Handles btnAdvancedMode.Click
        Dim advancedModeForm = New formMainMenu()
        ' The flag is carried over so the demo notice state follows the user into the main menu.
        advancedModeForm.demoMessageShown = demoMessageShown
        advancedModeForm.Show()
        Me.Hide()
    End Sub

    Private Sub btnStats_Click(sender As Object, e As EventArgs) Handles btnStats.Click
        FileUtils.LoadHelpFile()
    End Sub
End Class
