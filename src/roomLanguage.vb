''' <summary>
''' Pairs a language with a sort order; clone makes a shallow copy.
''' </summary>
Public Class roomLanguage
    Public Property lang As language
    Public Property sortOrder As Integer = 0

    Public Function clone() As roomLanguage
        Return Me.MemberwiseClone
    End Function

End Class
