''' <summary>
''' Takes a license key and has LicenseChecker activate it.
''' </summary>
Public Class formLicenseKey
    Inherits Form

    Friend WithEvents tbLicenseKey As New TextBox With {.Location = New Point(12, 32), .Width = 360}
    Friend WithEvents btnActivate As New Button With {.Text = "Activate", .Location = New Point(216, 64)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(297, 64), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Activate license"
        ClientSize = New Size(384, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({New Label With {.Text = "License key:", .Location = New Point(12, 12), .AutoSize = True}, tbLicenseKey, btnActivate, btnCancel})
        AcceptButton = btnActivate
        CancelButton = btnCancel
    End Sub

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
