' A dialog for editing an external controller: prepareEC fills the controls from an existing
' record, and Save builds a new record in returnEC with the same ID and the edited values. Combo
' index 0, 1 and 2 stand for TCP server, TCP client and serial in both directions, so plain TCP
' comes back as TCPServer after saving.
Imports Brisazo.Enumerations
Public Class formExternalController
    ''' <summary>
    ''' Set only by prepareEC, and Save reads its ID, so prepareEC must run before the dialog is
    ''' shown.
    ''' </summary>
    Dim incomingEC As externalController
    ''' <summary>
    ''' Stays Nothing unless Save is clicked; the caller should read it only after an OK result.
    ''' </summary>
    Public returnEC As externalController

    Public Sub prepareEC(ec As externalController)

        incomingEC = ec

        tbID.Text = ec.ID
        tbDescription.Text = ec.Description
        numPort.Value = CDec(ec.ExternalControllerConnectionPort)
        cbEnabled.Checked = ec.Enabled
        tbServerIP.Text = ec.ServerIP

        Select Case ec.ExternalControllerConnectionType
            Case ExternalControllerConnectionType.TCP, ExternalControllerConnectionType.TCPServer
                cbConnectionType.SelectedIndex = 0
            Case ExternalControllerConnectionType.TCPClient
                cbConnectionType.SelectedIndex = 1
            Case ExternalControllerConnectionType.Serial
                cbConnectionType.SelectedIndex = 2
        End Select

        updateControls()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a modal form.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        'save
        returnEC = New externalController
        returnEC.ID = incomingEC.ID
        returnEC.Description = tbDescription.Text
        returnEC.ExternalControllerConnectionPort = numPort.Value
        returnEC.Enabled = cbEnabled.Checked
        returnEC.ServerIP = tbServerIP.Text
        Select Case cbConnectionType.SelectedIndex
            Case 0
                returnEC.ExternalControllerConnectionType = ExternalControllerConnectionType.TCPServer
            Case 1
                returnEC.ExternalControllerConnectionType = ExternalControllerConnectionType.TCPClient
            Case 2
                returnEC.ExternalControllerConnectionType = ExternalControllerConnectionType.Serial
        End Select

        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub cbConnectionType_DropDownClosed(sender As Object, e As EventArgs) Handles cbConnectionType.DropDownClosed
        Select Case cbConnectionType.SelectedIndex
            Case 0, 1
                ' Changing to either TCP mode resets the port to the default, and serial sets it
                ' to 1.
                numPort.Value = getExternalControllerDefaultPort()
            Case 2
                numPort.Value = 1
        End Select
        updateControls()
    End Sub

    Private Sub updateControls()
        ' Only TCP client enables the server IP box, yet Save stores its text in every mode.
        tbServerIP.Enabled = False
        If cbConnectionType.SelectedIndex = 1 Then tbServerIP.Enabled = True
    End Sub


End Class
