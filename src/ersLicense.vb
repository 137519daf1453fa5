''' <summary>
''' Holds a license key and its activation code as two string properties.
''' </summary>
Public Class ersLicense

    Public Property LicenseKey As String
    Public Property ActivationCode As String

End Class
