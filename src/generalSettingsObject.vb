''' <summary>
''' Holds the application-wide settings: ZIP path, license data, license server, option flags, SMTP
''' details and microphone devices. Property initialisers supply the defaults, and the public
''' read/write properties are what generalSettingsSingleton serialises to and from XML.
''' </summary>
Public Class generalSettingsObject
    'Used ZIP folder
    Public Property ZipPath As String
    Public Property LicenseKey As String
    Public Property ActivationCode As String
    Public Property Licenses As New List(Of ersLicense)

    Public Property MainRoomPath As String
    'Where LicenseChecker asks
    Public Property LicenseServer As String = "https://licensing.example"

    'Options
    Public Property StartInAdvancedMode As Boolean = False
    Public Property ExtensiveLogging As Boolean = False
    Public Property DisableVideosOnServer As Boolean = False
    Public Property UpdateNotifications As Boolean = True

    'emailing
    Public Property SMTP_Host As String = ""
    ''' <summary>
    ''' 25 is the standard SMTP port.
    ''' </summary>
    Public Property SMTP_Port As Integer = 25
    Public Property SMTP_FromAddress As String = ""
    Public Property SMTP_Username As String = ""
    Public Property SMTP_Password As String = ""

    Public Property MicrophoneInputDevice As String = ""
    Public Property MicrophoneOutputDevice As String = ""

    Public Sub removeLicense(licenseKey As String)
        Dim foundMatch As ersLicense = Nothing
        ' The loop scans the whole list and keeps the last match, so one call removes at most one
        ' entry. Removal happens after the loop because changing a List while enumerating it
        ' throws.
        For Each lic As ersLicense In Me.Licenses
            If lic.LicenseKey = licenseKey Then
                foundMatch = lic
            End If
        Next
        If foundMatch IsNot Nothing Then Me.Licenses.Remove(foundMatch)
    End Sub

End Class
