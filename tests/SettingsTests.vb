''' <summary>
''' Runs the licence key form against a local licence server on a free port. A blank key is refused
''' with an Activation dialog and leaves DialogResult at None. A key the server rejects ends with OK
''' after a second Activation dialog, with no licence stored and an activation count of zero.
''' </summary>
Public Class SettingsTests
    ''' <summary>"Activate license" refuses an empty key; a key the licence server refuses adds no licence.</summary>
    <Fact>
    Public Sub ActivationIsRefusedAndAddsNoLicence()
        Dim port As Integer = FreePort()
        Using server = LicenseServer.LicenseServer.Start(port), f As New formLicenseKey, dialogs As New DialogCatcher
            generalSettingsSingleton.Current.LicenseServer = $"http://127.0.0.1:{port}"
            f.Show()
            f.tbLicenseKey.Text = "  "
            Raise(f, "btnActivate_Click")
            Assert.True(dialogs.Saw("Activation"))
            Assert.Equal(DialogResult.None, f.DialogResult)

            f.tbLicenseKey.Text = "ABCD-1234"
            Raise(f, "btnActivate_Click")
            Assert.True(PumpUntil(Function() f.DialogResult = DialogResult.OK))
            Assert.Equal({"Activation", "Activation"}, dialogs.Titles.ToArray)
            Assert.Empty(generalSettingsSingleton.Current.Licenses)
            Assert.Equal(0, activation.activationCount)
        End Using
    End Sub
End Class
