''' <summary>
''' getVariables keys on Name, so names must be unique within one snapshot.
''' </summary>
Public Class variable
    Public Property Name As String
    Public Property Value As Object
End Class

Public Class VariableInstruction

    Public Property variableName As String 'The variable name
    Public Property modifier As varModifiers = varModifiers.vmSet
    Public Property modifyByValue As String = "" 'If the value should be modified by other value, then this is that one...

End Class
