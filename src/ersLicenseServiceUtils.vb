''' <summary>
''' Declares a class with no members, so it adds no behaviour.
''' </summary>
Public Class ersLicenseServiceUtils

End Class
