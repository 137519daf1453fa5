''' <summary>
''' Answers licensing questions from the license list held in the general settings singleton, where
''' a license counts as activated when its activation code is non-empty. isActivated and
''' activationCount log and swallow errors, falling back to False or to the count reached so far,
''' while checkLicense has no Try and lets an error reach the caller.
''' </summary>
Public Class activation
    Public Shared Function isActivated() As Boolean
        Try
            For Each lic As ersLicense In generalSettingsSingleton.Current.Licenses
                If lic.ActivationCode <> "" Then Return True
            Next
        Catch ex As Exception
            logUtils.Current.log("A licensing error occured (isActivated)" & vbCrLf & ex.Message, False)
        End Try
        Return False
    End Function

    Public Shared Function activationCount() As Integer
        Dim result As Integer = 0
        Try
            For Each lic As ersLicense In generalSettingsSingleton.Current.Licenses
                If lic.ActivationCode <> "" Then result += 1
            Next
        Catch ex As Exception
            logUtils.Current.log("A licensing error occured (activationCount)" & vbCrLf & ex.Message, False)
        End Try
        Return result
    End Function

    Public Shared Function checkLicense(ByVal licenseKey As String) As Boolean
        Dim result As Boolean = False

        ' ALWAYS check local license list
        For Each lic As ersLicense In generalSettingsSingleton.Current.Licenses
            ' Uses And, so both tests run on every entry; if several entries share one key, the
            ' result is True when any of them is activated.
            If lic.LicenseKey = licenseKey And lic.ActivationCode <> "" Then result = True
        Next

        Return result
    End Function

End Class
