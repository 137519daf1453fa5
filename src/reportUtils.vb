''' <summary>
''' Groups a shared ShowReport routine that takes a string and a DataSet.
''' </summary>
Public Class reportUtils
    Public Shared Sub ShowReport(ByVal f As String, ByVal ds As DataSet)

    End Sub
End Class
