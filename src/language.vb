' Pairs an ISO string with a language name, set through the constructor or the properties.
Imports System
Public Class language
    Public Property ISO As String
    Public Property languageName As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Stores both arguments as given, without checking for empty or Nothing values.
    ''' </summary>
    Public Sub New(i As String, l As String)
        ISO = i
        languageName = l
    End Sub

End Class
