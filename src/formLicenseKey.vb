''' <summary>
''' Takes a license key and has LicenseChecker activate it.
''' </summary>
Public Class formLicenseKey

    Private Async Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        If tbLicenseKey.Text.Trim = "" Then
            MessageBox.Show("Please enter a license key.", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        btnActivate.Enabled = False
        Await New LicenseChecker().CheckLicenseAsync(tbLicenseKey.Text.Trim)
        DialogResult = DialogResult.OK
    End Sub
End Class
