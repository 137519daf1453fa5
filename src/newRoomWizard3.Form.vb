Partial Public Class newRoomWizard3
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------
    ' Set to TRUE for DEMO Mode -- limited functionality.  Allow only 15 minutes for 
    Private demoMode As Boolean = True
    ''' <summary>
    ''' Demo mode is on by default, and only resetWizard turns it off, for an activated slot.
    ''' </summary>
    Private demoMinutesRemaining As Integer = 15

#Region "Form Control/Handling..."


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal limitAccess As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' THIS FOR TESTING ONLY
        If (limitAccess) Then
            btnScriptEditor.Visible = False

        End If

    End Sub

    Private Sub newRoomWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each Load resets the wizard: demo state, colours, previews, template and Z-Wave.
        resetWizard()
    End Sub

    Private Sub resetWizard()

        Dim c_scount As Integer = activation.activationCount

        Dim s1 As Integer = localRoomSingleton.Current.Slot
        ' The slot counts as activated only when it is between 1 and activationCount inclusive.
        ' Slot 0, a negative slot or one above the count keeps demo mode on.
        If s1 > 0 And s1 <= c_scount Then
            ' CANNOT be in DEMO MODE
            demoMode = False
        End If

        ' Enable the Demo Timer....
        If demoMode Then
            ' The timer is enabled only in demo mode. An activated room never starts it here.
            demoTimer.Enabled = True
        End If

        ' This must run after the slot check so that the title shows the final demo state rather
        ' than the field's default.
        setFormTitle()

        'Default Colors
        uFontColor.SelectedColor = Color.White
        uBackColor.SelectedColor = Color.Black
        pStart.AllowDrop = True

        refreshAllPreviews()
        loadRoomTemplate()

        ' Z-Wave is started only when the room enables home automation.
        If localRoomSingleton.Current.EnableHAM Then
            openHAMControls()
        End If

        ' Set the default path for each open file dialog...
        ofdImage.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath
        ofdMusic.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath
        ofdVideo.InitialDirectory = localRoomSingleton.Current.CurrentRoomPath
    End Sub

    Private Sub openHAMControls()
        lHAMStatus.Visible = True
        lHAMStatus.Text = "Initializing Z-Wave..."
        Try
            ' If OpenManager returns False the label turns maroon. If it throws, only the text
            ' changes and the message is logged.
            If hamSingleton.OpenManager() Then
                lHAMStatus.Text = "Z-Wave connected."
                lHAMStatus.BackColor = Color.SteelBlue
            Else
                lHAMStatus.Text = "Z-Wave failed."
                lHAMStatus.BackColor = Color.Maroon
            End If
        Catch ex As Exception
            lHAMStatus.Text = "Z-Wave failed."
            logUtils.Current.log("Z-Wave initialization error: " & ex.Message, True)

        End Try
    End Sub
    Private Sub closeHAMControls()
        ' This checks the same EnableHAM flag that resetWizard used before opening, so the manager
        ' is closed only when it may have been opened.
        If localRoomSingleton.Current.EnableHAM Then
            hamSingleton.CloseManager()
        End If

    End Sub

    Private Sub setFormTitle()
        ' Outside demo mode the title and lDemoMode are left as they are.
        If demoMode Then
            ' With the default of 15 this reads "DEMO MODE: 15 minutes remaining in this
            ' session...".
            Dim msg As String = String.Format("DEMO MODE: {0} minutes remaining in this session...", demoMinutesRemaining)
            Me.Text = msg
            lDemoMode.Text = msg
            lDemoMode.Visible = True
        End If


    End Sub


#End Region
End Class
