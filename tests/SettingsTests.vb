Public Class SettingsTests
    ''' <summary>
    ''' "Activate license": formLicenseKey asks the licence server (here the stand-in, which refuses
    ''' every key) through LicenseChecker; a refused key adds no licence, so rooms stay DEMO.
    ''' </summary>
    <Fact>
    Public Sub ActivationIsRefusedAndAddsNoLicence()
        Dim port As Integer = FreePort()
        Using server = LicenseServer.LicenseServer.Start(port), f As New formLicenseKey, dialogs As New DialogCatcher
            generalSettingsSingleton.Current.LicenseServer = $"http://127.0.0.1:{port}"
            f.Show()
            f.tbLicenseKey.Text = "ABCD-1234"
            Raise(f, "btnActivate_Click")
            Assert.True(PumpUntil(Function() f.DialogResult = DialogResult.OK))
            Assert.True(dialogs.Saw("Activation"))
            Assert.Empty(generalSettingsSingleton.Current.Licenses)
            Assert.Equal(0, activation.activationCount)
        End Using
    End Sub

    ''' <summary>
    ''' An empty key is refused with a message before any server is asked.
    ''' </summary>
    <Fact>
    Public Sub EmptyLicenceKeyIsRefused()
        generalSettingsSingleton.Current.LicenseServer = "http://127.0.0.1:9"
        Using f As New formLicenseKey, dialogs As New DialogCatcher
            f.Show()
            f.tbLicenseKey.Text = "  "
            Raise(f, "btnActivate_Click")
            Assert.True(dialogs.Saw("Activation"))
            Assert.Equal(DialogResult.None, f.DialogResult)
        End Using
    End Sub
End Class
