''' <summary>
''' Holds one source string and its translation for a room language.
''' </summary>
Public Class roomTranslation
    Public Property originalString As String
    Public Property translatedString As String
    Public Property roomLang As roomLanguage
End Class
