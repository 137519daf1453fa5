''' <summary>
''' Event data that carries a message as two strings, Message and MessageASCII, both set by the
''' constructor.
''' </summary>
Public Class BaseMessageEventArgs
    Inherits EventArgs
    Public Message As String
    Public MessageASCII As String

#Region " Standard Sub New "

    Public Sub New(ByVal message As String, ByVal messageASCII As String)
        Me.Message = message
        Me.MessageASCII = messageASCII
    End Sub

#End Region

End Class
