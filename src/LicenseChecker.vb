Imports System.Net.Http
Imports Newtonsoft.Json

Public Class LicenseChecker
    Private Shared ReadOnly client As New HttpClient()

    Public Class Response
        Public Property Status As String
        Public Property Message As String
    End Class

    ''' <summary>
    ''' Builds the check URL from the configured license server and the key, then reads the JSON
    ''' reply; only a "success" status adds the key to the settings, and every outcome, including
    ''' exceptions, ends in a message box.
    ''' </summary>
    Public Async Function CheckLicenseAsync(ByVal licenseKey As String) As Task
        Try
            Dim url As String = $"{generalSettingsSingleton.Current.LicenseServer}/licensing/check_license.php?licenseKey={licenseKey}"
            Dim response As HttpResponseMessage = Await client.GetAsync(url)
            ' A non-success HTTP status throws here, so it is reported by the catch block before
            ' any JSON is parsed.
            response.EnsureSuccessStatusCode()

            Dim responseBody As String = Await response.Content.ReadAsStringAsync()
            Dim [result] As Response = JsonConvert.DeserializeObject(Of Response)(responseBody)

            ' The comparison is exact and case-sensitive, so any other status text counts as a
            ' failure and shows the server's message.
            If [result].Status = "success" Then
                Dim newLicense As New ersLicense
                newLicense.LicenseKey = licenseKey
                newLicense.ActivationCode = "XXX"
                ' The license is added to the in-memory settings before saving, so the saved
                ' configuration includes it.
                generalSettingsSingleton.Current.Licenses.Add(newLicense)
                generalSettingsSingleton.saveConfig()
                MessageBox.Show("License key activated!", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("ERROR: " & [result].Message, "Activation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("ERROR: " & ex.Message, "Activation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

End Class
