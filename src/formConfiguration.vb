' Lets the user edit the application's general settings, held in the shared
' generalSettingsSingleton.Current object. On load the values are copied into the controls, and
' Save copies them back and then persists them with saveConfig. Loading also picks a ZIP folder,
' falling back to a folder under My Documents and creating it if it is missing. A license grid
' lists the stored license keys that pass the activation check, and it is rebuilt on load and
' again after the license key dialog closes. A support button writes a debug dump, then opens its
' folder and a mail draft.
Imports System.Text

Public Class formConfiguration

    Private Sub formConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        loadSettings()

    End Sub

    ''' <summary>
    ''' Replaces the whole item list and selects the first entry; an empty list leaves the box with
    ''' no selection.
    ''' </summary>
    Private Sub fillComboBox(cb As ComboBox, l As List(Of String))
        cb.Items.Clear()
        For Each item In l
            cb.Items.Add(item)
        Next
        If cb.Items.Count > 0 Then
            cb.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        saveSettings()
    End Sub

    Private Sub loadSettings()

        ' Copies each setting into its control; saveSettings writes the same fields back in the
        ' same way.
        cbAdvancedMode.Checked = generalSettingsSingleton.Current.StartInAdvancedMode
        cbExtensiveLogging.Checked = generalSettingsSingleton.Current.ExtensiveLogging
        cbDisableVideosOnServer.Checked = generalSettingsSingleton.Current.DisableVideosOnServer
        cbUpdateNotifications.Checked = generalSettingsSingleton.Current.UpdateNotifications
        tbRoomPath.Text = generalSettingsSingleton.Current.MainRoomPath
        tbZipPath.Text = FileUtils.GetZIPfilePath()
        ' An empty ZIP path falls back to a subfolder of My Documents.
        If tbZipPath.Text = "" Then tbZipPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Northwind Labs\"
        ' Creates the folder so it exists before the user sees it or browses from it.
        If Not IO.Directory.Exists(tbZipPath.Text) Then
            IO.Directory.CreateDirectory(tbZipPath.Text)
        End If
        tbSMTPhost.Text = generalSettingsSingleton.Current.SMTP_Host
        numSMTPport.Value = generalSettingsSingleton.Current.SMTP_Port
        tbSMTPUsername.Text = generalSettingsSingleton.Current.SMTP_Username
        tbSMTPpassword.Text = generalSettingsSingleton.Current.SMTP_Password
        tbSMTPFromAddress.Text = generalSettingsSingleton.Current.SMTP_FromAddress

        ' FindString selects the first item whose text starts with the stored name, or -1 (no
        ' selection) if none matches. For example, a stored "Mic" would select "Microphone Array"
        ' if that item comes first. The items must already be in the list when this runs.
        cbMicrophoneInputDevice.SelectedIndex = cbMicrophoneInputDevice.FindString(generalSettingsSingleton.Current.MicrophoneInputDevice)
        cbMicrophoneOutputDevice.SelectedIndex = cbMicrophoneOutputDevice.FindString(generalSettingsSingleton.Current.MicrophoneOutputDevice)

        refreshLicenseGrid()
    End Sub

    Private Sub saveSettings()

        generalSettingsSingleton.Current.StartInAdvancedMode = cbAdvancedMode.Checked
        generalSettingsSingleton.Current.ExtensiveLogging = cbExtensiveLogging.Checked
        generalSettingsSingleton.Current.DisableVideosOnServer = cbDisableVideosOnServer.Checked
        generalSettingsSingleton.Current.UpdateNotifications = cbUpdateNotifications.Checked
        generalSettingsSingleton.Current.MainRoomPath = tbRoomPath.Text
        generalSettingsSingleton.Current.ZipPath = tbZipPath.Text
        generalSettingsSingleton.Current.SMTP_Host = tbSMTPhost.Text
        ' The spinner's Value is a Decimal, so it is converted for the integer port setting.
        generalSettingsSingleton.Current.SMTP_Port = CInt(numSMTPport.Value)
        generalSettingsSingleton.Current.SMTP_Username = tbSMTPUsername.Text
        generalSettingsSingleton.Current.SMTP_Password = tbSMTPpassword.Text
        generalSettingsSingleton.Current.SMTP_FromAddress = tbSMTPFromAddress.Text
        ' Text saves what the combo box shows, not an index, which is why loadSettings matches it
        ' by string.
        generalSettingsSingleton.Current.MicrophoneInputDevice = cbMicrophoneInputDevice.Text
        generalSettingsSingleton.Current.MicrophoneOutputDevice = cbMicrophoneOutputDevice.Text

        ' The assignments above only change the in-memory object; nothing is stored until this
        ' call.
        generalSettingsSingleton.saveConfig()
    End Sub

    Private Sub btnBrowseRoomsFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseRoomsFolder.Click

        FolderBrowserDialog1.SelectedPath = tbRoomPath.Text

        ' Cancelling, or choosing a folder that does not exist, leaves the text box unchanged.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If IO.Directory.Exists(FolderBrowserDialog1.SelectedPath) Then
                tbRoomPath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
    End Sub

    Private Sub btnBrowseZipFile_Click(sender As Object, e As EventArgs) Handles btnBrowseZipFile.Click

        FolderBrowserDialog1.SelectedPath = tbZipPath.Text

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If IO.Directory.Exists(FolderBrowserDialog1.SelectedPath) Then
                tbZipPath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Dim link As String = "http://www.northwind-labs.example"
        System.Diagnostics.Process.Start(link)
    End Sub

    Private Sub formConfiguration_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            FileUtils.LoadHelpFile()
        End If
    End Sub

    ''' <summary>
    ''' Runs for each row as it is drawn and colors the Activated cell green when true and red when
    ''' false. Rows with no value are left unformatted.
    ''' </summary>
    Private Sub GridEX2_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX2.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim col As String = "Activated"

            If e.Row.Cells(col).Value Is Nothing Then
                Return
            End If

            Dim isActivated As Boolean = CType(e.Row.Cells(col).Value, Boolean)

            If isActivated Then
                Dim fsFormatSet As New Janus.Windows.GridEX.GridEXFormatStyle
                fsFormatSet.BackColor = Color.DarkGreen
                e.Row.Cells(col).FormatStyle = fsFormatSet
            Else
                Dim fsFormatSet As New Janus.Windows.GridEX.GridEXFormatStyle
                fsFormatSet.BackColor = Color.Red
                e.Row.Cells(col).FormatStyle = fsFormatSet
            End If

        End If
    End Sub

    Private Sub btnActivateLicense_Click(sender As Object, e As EventArgs) Handles btnActivateLicense.Click
        ActivateLicense()
    End Sub

    Private Sub ActivateLicense()
        ' ShowDialog is modal, so the grid refresh runs only after the key dialog has closed.
        Dim frmLicenseKey As New formLicenseKey()
        frmLicenseKey.ShowDialog()
        refreshLicenseGrid()
    End Sub

    Private Sub refreshLicenseGrid()
        ' Clears the grid first so that repeated refreshes do not add duplicate rows.
        GridEX2.ClearItems()

        For Each lic As ersLicense In generalSettingsSingleton.Current.Licenses
            Dim isActive = False
            ' Every stored key is checked again on each refresh, and keys that fail the check are
            ' left out of the grid.
            isActive = activation.checkLicense(lic.LicenseKey)

            If isActive = True Then

                Dim row As Janus.Windows.GridEX.GridEXRow = GridEX2.AddItem
                ' The cell values are written between BeginEdit and EndEdit so the row is
                ' committed as one edit.
                row.BeginEdit()
                row.Cells("LicenseKey").Value = lic.LicenseKey
                row.Cells("Activated").Value = isActive
                row.EndEdit()
            End If
        Next

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ActivateLicense()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only ticks the checkbox; the setting is persisted only if Save is clicked later.
        cbExtensiveLogging.Checked = True
        Dim zipfile As String = debugUtils.debugDump()
        ' An empty result means no dump was written, so no folder or mail draft is opened.
        If zipfile = "" Then Exit Sub

        Dim directory As String = System.IO.Path.GetDirectoryName(zipfile)
        Dim sbMail As New StringBuilder
        sbMail.Append("mailto:support@northwind-labs.example")
        sbMail.Append("?subject=Support request")
        sbMail.Append("&body=Please describe how to reproduce the issue. Add screenshots (if needed) and the most recent debug ZIP file for faster support.")
        sbMail.Append(String.Format("&attachment=""{0}""", zipfile))

        Try
            ' Opens the folder and a mail draft. Failures are ignored (no program may open them)
            ' because the ZIP file itself is already written.
            If zipfile <> "" Then Process.Start(directory)
            ' Starting a mailto string passes it to the system's default mail handler.
            Process.Start(sbMail.ToString)
        Catch ex As Exception

        End Try
    End Sub
End Class
